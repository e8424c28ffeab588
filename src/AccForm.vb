''' <summary>
''' Loads prefecture choices and the stored customer record from the server, shows them for editing,
''' and sends the edited record back. The constructor runs FormInit, getMastData, getInfoData and
''' dispQuestionArea in that order. The prefecture combo must be filled before getInfoData can
''' select the stored prefecture, and DispQuestion must be settled before the survey panel is sized.
''' btn_OK_Click requires the privacy agreement, builds a fresh UserInfo from the fields, validates
''' it with FormCheck and calls http_mod.RegistUserInfo, copying the result into gCustomerInfo on
''' success. The two agreement checkboxes mirror each other.
''' </summary>
Public Class AccForm
    Dim m04list As ArrayList
    ''' <summary>
    ''' Public so it can be read after the form closes; btn_OK_Click sets it once the registration
    ''' call returns without an exception.
    ''' </summary>
    Public ChangedStatus As Boolean = False
    ''' <summary>
    ''' Controls whether the survey panel is shown and whether btn_OK_Click sends survey answers; it
    ''' starts False and is forced True when no stored customer record is returned.
    ''' </summary>
    Dim DispQuestion As Boolean = False
    Public Sub New()

        ' この呼び出しは、Windows フォーム デザイナで必要です。
        InitializeComponent()
        ' Lets the form's KeyDown see Enter before the focused control does, which AccForm_KeyDown
        ' needs to move focus to the next field.
        Me.KeyPreview = True
        Me.ShowInTaskbar = False
        FormInit()
        getMastData()
        ' A server failure while loading the customer record is caught here, so the form still
        ' opens with the fields left blank by FormInit.
        Try
            getInfoData()
        Catch ex As Exception
            MsgBox("サーバーからの応答がありません。", MsgBoxStyle.Exclamation)
        End Try

        ''-------------------------------------------------------------
        ''画面表示
        ''-------------------------------------------------------------
        dispQuestionArea()

    End Sub

    Private Sub FormInit()
        '-------------------------------------------------------------
        '画面項目の初期化
        '-------------------------------------------------------------
        lblComName.Text = "" '会社名
        lblComKana.Text = "" '会社名(カナ)
        lblSecName.Text = "" '部署名
        lblTantouName.Text = "" '担当者名
        lblTantouKana.Text = "" '担当者名（カナ）
        lblPost.Text = "" '郵便番号
        cmbPref.Text = "" '都道府県
        lblCity.Text = "" '市区町村番地
        lblTel.Text = "" '電話番号
        lblFax.Text = "" 'FAX番号
        lblMail.Text = "" 'メールアドレス
        lblBuyPlace.Text = "" '購入店

        With cmbQuestion1
            .Items.Clear()
            ' Index 0 is the blank "no choice" entry; btn_OK_Click only treats SelectedIndex
            ' greater than 0 as an answer.
            .Items.Add("") 'スペース追加（選択なし)
            .Items.Add("指定工場（分解整備）")
            .Items.Add("認証工場（分解整備、除く指定工場）")
            .Items.Add("特定整備指定工場")
            .Items.Add("特定整備指定工場（電子制御装置整備のみ）")
            .Items.Add("特定整備認証工場（分解整備のみ）")
            .Items.Add("優良工場（塗装、板金、ガラス）")
            .Items.Add("タイヤ")
            .Items.Add("その他")
        End With
        With cmbQuestion2
            .Items.Clear()
            .Items.Add("") 'スペース追加（選択なし)
            .Items.Add("2～4人")
            .Items.Add("5～12人")
            .Items.Add("13～20人")
            .Items.Add("21人～")
        End With

        '-------------------------------------------------------------
        'フォームのカラー設定
        '-------------------------------------------------------------
        SetFormColor()

        '-------------------------------------------------------------
        '個人情報同意チェックボックスの初期化
        '-------------------------------------------------------------
        cbAgree.Checked = False
        cbAgreeBox.Checked = False
        LinkAgree.LinkVisited = False

        '-------------------------------------------------------------
        '都道府県リストの初期化
        '-------------------------------------------------------------
        m04list = New ArrayList()

    End Sub
    Private Sub getMastData()
        '-------------------------------------------------------------
        '都道府県マスタにデータセットする
        '-------------------------------------------------------------
        cmbPref.Items.Clear()
        Try
            ' getPrefMaster fills m04list in place, and each m04_pref object is added to the combo
            ' as is, so its Id and Name can be read later from SelectedItem.
            If http_mod.getPrefMaster(m04list) Then
                For Each pref As m04_pref In m04list
                    cmbPref.Items.Add(pref)
                Next

            End If
        Catch ex As Exception
            MsgBox("サーバーからの応答がありません。", MsgBoxStyle.Exclamation)
        End Try
    End Sub
    Private Sub getInfoData()
        '-----------------------------------------------------
        'ユーザー情報を取得する処理
        '-----------------------------------------------------
        gCustomerInfo = New UserInfo()
        ' On success the stored values fill the fields. Otherwise the record is treated as new:
        ' the mail checkbox and the survey toggle are hidden, and the survey panel is forced open.
        If http_mod.getUserInfoData(gCustomerInfo) Then
            lblComName.Text = gCustomerInfo.ComName
            lblComKana.Text = gCustomerInfo.ComKana
            lblSecName.Text = gCustomerInfo.SecName
            lblTantouName.Text = gCustomerInfo.TantouName
            lblTantouKana.Text = gCustomerInfo.TantouKana
            lblPost.Text = gCustomerInfo.Post

            '【都道府県】を選択する
            For i As Integer = 0 To cmbPref.Items.Count - 1
                ' Items are read late bound. The first item whose Id equals the stored PrefCd is
                ' selected; if none matches, the combo keeps no selection and FormCheck will later
                ' ask for a prefecture.
                If cmbPref.Items(i).Id = gCustomerInfo.PrefCd Then
                    cmbPref.SelectedIndex = i
                    Exit For
                End If
            Next

            lblCity.Text = gCustomerInfo.City
            lblTel.Text = gCustomerInfo.Tel
            lblFax.Text = gCustomerInfo.Fax
            lblMail.Text = gCustomerInfo.Mail
            lblBuyPlace.Text = gCustomerInfo.BuyPlace

            ' A non-empty agreement date means the user agreed earlier. Setting LinkVisited and
            ' Checked lets btn_OK_Click's agreement check pass, and both checkboxes are then
            ' hidden.
            If gCustomerInfo.M02AgreeYmd <> "" Then
                LinkAgree.LinkVisited = True
                cbAgree.Checked = True
                cbAgree.Visible = False
                cbAgreeBox.Visible = False
            End If
            cbMail.Visible = True
            cmbQuestion1.Text = gCustomerInfo.Answer1
            cmbQuestion2.Text = gCustomerInfo.Answer2
        Else
            '問い合わせ後戻る時の対応
            '更新だけでも更新完了後元の画面に戻る
            cbMail.Visible = False
            btn_DispQuestion.Visible = False
            DispQuestion = True
        End If

    End Sub

    Private Sub btn_CANCEL_Click(sender As Object, e As EventArgs) Handles btn_CANCEL.Click
        '画面を閉じる
        Me.Close()
    End Sub
    Private Sub btn_OK_Click(sender As Object, e As EventArgs) Handles btn_OK.Click
        '----------------------------------------------------------------
        '更新ボタンの処理
        '----------------------------------------------------------------
        Dim mailFlag As Boolean
        'まずは同意書チェック
        If LinkAgree.LinkVisited = False Or cbAgree.Checked = False Then
            ' Both flags are needed: the privacy link must have been opened and cbAgree checked.
            ' Missing either stops the update before any field is read.
            MsgBox("登録前に、個人情報保護方針の確認と同意をお願いします。", MsgBoxStyle.Exclamation)
            Return
        End If

        '----------------------------------------------------------------
        '登録メイル送るボタンが表示上消えている時は初期
        'の処理を行っていない項目がある可能性があるため常にtrue
        '----------------------------------------------------------------
        Dim ui As New UserInfo
        mailFlag = False
        ' mailFlag is what RegistUserInfo receives; with the mail checkbox hidden it is always
        ' True.
        If cbMail.Visible Then
            mailFlag = cbMail.Checked
        Else
            mailFlag = True
        End If
        '----------------------------------------------------------------
        'HDM200情報セット
        '----------------------------------------------------------------
        ui.SerialNo = HDM350Info.Serial '製造番号
        ui.ComName = lblComName.Text.Trim '会社名
        ui.ComKana = lblComKana.Text.Trim  '会社名(カナ)
        ui.SecName = lblSecName.Text.Trim  '部署名
        ui.TantouName = lblTantouName.Text.Trim '担当者名
        ui.TantouKana = lblTantouKana.Text.Trim '担当者名（カナ）
        ui.Post = lblPost.Text.Trim  '郵便番号
        ' With no prefecture selected the code is empty, which FormCheck rejects with the
        ' prefecture message.
        If IsNothing(cmbPref.SelectedItem) Then
            ui.PrefCd = "" '都道府県コード
            ui.PrefNm = "" '都道府県名
        Else
            ui.PrefCd = cmbPref.SelectedItem.Id '都道府県コード
            ui.PrefNm = cmbPref.SelectedItem.Name '都道府県名
        End If
        ui.City = lblCity.Text.Trim '市区町村番地
        ui.Tel = lblTel.Text.Trim  '電話番号
        ui.Fax = lblFax.Text.Trim 'FAX番号
        ui.Mail = lblMail.Text.Trim 'メールを更新用にセット
        ' BuyPlace is kept untrimmed, so the 30-character limit in FormCheck counts surrounding
        ' spaces.
        ui.BuyPlace = lblBuyPlace.Text '購入店
        ''問い合わせへ戻る場合のみアンケート回答を更新する
        If DispQuestion Then
            ' Survey questions and answers are assigned only while the survey panel is open;
            ' otherwise this UserInfo leaves them unassigned.
            ui.Question1 = lblQuestion1.Text
            ' SelectedIndex 0 (the blank entry) and -1 (nothing selected) both give an empty
            ' answer.
            If cmbQuestion1.SelectedIndex > 0 Then
                ui.Answer1 = cmbQuestion1.SelectedItem.ToString
            Else
                ui.Answer1 = ""
            End If
            ui.Question2 = lblQuestion2.Text
            If cmbQuestion2.SelectedIndex > 0 Then
                ui.Answer2 = cmbQuestion2.SelectedItem.ToString
            Else
                ui.Answer2 = ""
            End If
        End If

        '会社名,会社名(カナ),部署，ご担当者名，ご担当者名(カナ)，郵便番号，都道府県
        '郵便番号のフォーマット異常チェック
        Dim mstmp As String = ""
        ' FormCheck stops at the first rule that fails, so only one message is shown per attempt.
        If Not FormCheck(ui, mstmp) Then
            MsgBox(mstmp, MsgBoxStyle.Exclamation)
            Return
        End If

        ''-------------------------------------------------------------
        ''ユーザー情報登録を呼び出す
        ''-------------------------------------------------------------
        Try
            If http_mod.RegistUserInfo(ui, mailFlag) Then
                gCustomerInfo.copyFrom(ui)
                '初回アクティベートの場合はここですべて終了する
                If gUserStatus <= _USER_STATUS.UNINITIALIZED Then
                    gUserStatus = _USER_STATUS.NO_GET_LIMIT
                    MsgBox("アクティベートを行います。" & vbCrLf & "メールを確認してください。" & vbCrLf & "OKを押すと本プログラムを終了します。", MsgBoxStyle.Exclamation)
                    Me.Close()
                    MainForm.Close()
                    End
                End If
            End If
            ' Reached whenever RegistUserInfo returns without throwing, whether it returned True
            ' or False.
            ChangedStatus = True
        Catch ex As Exception
            MsgBox("サーバーからの応答がありません。", MsgBoxStyle.Exclamation)

        End Try
        ' The form closes after every validated attempt, including after a server error.
        Me.Close()
    End Sub

    Private Sub AccForm_KeyDown(sender As Object, e As KeyEventArgs) Handles MyBase.KeyDown
        If e.KeyCode = Keys.Enter Then
            ' Only controls whose type name, uppercased, is TEXTBOX or COMBOBOX get the Enter
            ' handling; other focused controls keep Enter's normal behaviour.
            Select Case Me.ActiveControl.GetType.Name.ToUpper
                Case "TEXTBOX", "COMBOBOX" 'コントロールの型にかかわらず処理したい時、
                    e.Handled = True
                    Dim flg As Boolean = False
                    ' Searches only Panel1's direct children for a text box or combo whose
                    ' TabIndex is exactly one higher. For example, TabIndex 3 moves focus to
                    ' TabIndex 4. A gap in the tab order, or the last field, sends focus back to
                    ' lblComName.
                    Dim ix As Integer = Me.ActiveControl.TabIndex + 1
                    For Each cnt As Control In Panel1.Controls
                        If cnt.GetType.Name.ToUpper = "TEXTBOX" Or
                           cnt.GetType.Name.ToUpper = "COMBOBOX" Then
                            If cnt.TabIndex = ix Then
                                flg = True
                                Me.ActiveControl = cnt
                                Exit For
                            End If
                        End If

                    Next
                    If flg = False Then Me.ActiveControl = lblComName
            End Select

        End If
    End Sub

    ''' <summary>
    ''' Checks the rules in a fixed order and sets pMsg for the first failure, returning True only
    ''' when all pass. Department, FAX and purchase place are checked only when non-blank. Length
    ''' limits use the untrimmed value, while emptiness uses the trimmed one.
    ''' </summary>
    Private Function FormCheck(ByVal pUI As UserInfo, ByRef pMsg As String) As Boolean
        FormCheck = False
        pMsg = String.Empty
        If pUI.ComName.Trim = "" Then
            pMsg = "会社名を入力してください。"
        ElseIf pUI.ComName.Length > 128 Then
            pMsg = "会社名を128文字以下で入力してください。"
        ElseIf pUI.ComKana.Trim = "" Then
            pMsg = "会社カナを入力してください。"
        ElseIf Not InputCheck.CheckZenKANA(pUI.ComKana) _
            AndAlso Not InputCheck.CheckHanKANA(pUI.ComKana) Then
            ' Kana is accepted if it passes either the full-width or the half-width katakana
            ' check.
            pMsg = "会社カナをカタカナで入力してください。"
        ElseIf pUI.ComKana.Length > 128 Then
            pMsg = "会社カナを128文字以下で入力してください。"
        ElseIf pUI.SecName.Trim <> "" And
            pUI.SecName.Length > 64 Then
            pMsg = "部署を64文字以下で入力してください。"
        ElseIf pUI.TantouName.Trim = "" Then
            pMsg = "担当者名を入力してください。"
        ElseIf pUI.TantouName.Length > 32 Then
            pMsg = "担当者名を32文字以下で入力してください。"
        ElseIf pUI.TantouKana.Trim = "" Then
            pMsg = "担当者名カナを入力してください。"
        ElseIf Not InputCheck.CheckZenKANA(pUI.TantouKana) _
            AndAlso Not InputCheck.CheckHanKANA(pUI.TantouKana) Then
            pMsg = "担当者名カナをカタカナで入力してください。"
        ElseIf pUI.TantouKana.Length > 32 Then
            pMsg = "担当者名カナを32文字以下で入力してください。"
        ElseIf pUI.Post.Trim = "" Then
            pMsg = "郵便番号を入力してください。"
        ElseIf Not InputCheck.CheckPOST(pUI.Post) Then
            ' The format itself is decided by InputCheck.CheckPOST; the message shows the expected
            ' digit-hyphen layout.
            pMsg = "郵便番号は000-0000の形式で入力してください。"
        ElseIf pUI.PrefCd.Trim = "" Then
            pMsg = "都道府県を選択してください。"
        ElseIf pUI.City.Trim = "" Then
            pMsg = "住所を入力してください。"
        ElseIf Not InputCheck.CheckPhoneNumber(pUI.Tel) Then
            pMsg = "電話番号を正しく入力してください。"
        ElseIf pUI.Fax.Trim <> "" And
            Not InputCheck.CheckPhoneNumber(pUI.Fax) Then
            pMsg = "FAX番号を正しく入力してください。"
        ElseIf Not InputCheck.CheckMailAddress(pUI.Mail) Then
            pMsg = "メールアドレスを正しく入力してください。"
        ElseIf pUI.BuyPlace.Trim <> "" And
            pUI.BuyPlace.Length > 30 Then
            pMsg = "購入場所を30文字以下で入力してください。"
        Else
            FormCheck = True
        End If
    End Function
    ''' <summary>
    ''' Applies a fixed RGB scheme: form background, white text boxes with black text, and light
    ''' gray buttons and combos. Only the controls listed in these arrays are changed.
    ''' </summary>
    Private Sub SetFormColor()
        Dim tarr As TextBox() = {lblCity,
                                       lblBuyPlace,
                                       lblComKana,
                                       lblComName,
                                       lblFax,
                                       lblMail,
                                       lblPost,
                                       lblSecName,
                                       lblTantouKana,
                                       lblTantouName,
                                        lblTel}

        Dim barr As Button() = {btn_CANCEL,
                                 btn_OK,
                                 btn_DispQuestion}
        Dim carr As ComboBox() = {cmbPref,
                                       cmbQuestion1,
                                  cmbQuestion2}
        Me.BackColor = Color.FromArgb(255, 215, 0)
        For Each ctl As TextBox In tarr
            ctl.BackColor = color.FromArgb(255, 255, 255)
            ctl.ForeColor = color.FromArgb(0, 0, 0)
        Next
        For Each ctl As Button In barr
            ctl.BackColor = color.FromArgb(224, 224, 224)
            ctl.ForeColor = color.FromArgb(0, 0, 0)
        Next
        For Each ctl As ComboBox In carr
            ctl.BackColor = color.FromArgb(224, 224, 224)
            ctl.ForeColor = color.FromArgb(0, 0, 0)
        Next
        cbMail.ForeColor = Color.FromArgb(0, 0, 0)

    End Sub

    Private Sub btn_DispQuestion_Click(sender As Object, e As EventArgs) Handles btn_DispQuestion.Click
        ' Each click flips the panel state and re-lays out the form at once.
        DispQuestion = Not DispQuestion
        dispQuestionArea()

    End Sub
    Private Sub dispQuestionArea()
        '-------------------------------------------------------------------
        '問い合わせ項目入力エリアの表示処理
        '-------------------------------------------------------------------
        If DispQuestion Then
            ' The open layout uses heights 529 and 463 and the closed layout 370 and 304. The
            ' button caption switches between hiding the survey and editing the answers.
            btn_DispQuestion.Text = "アンケート" & vbCrLf & "非表示"
            Me.Height = 529
            Panel1.Height = 463
            PanelQuestion.Visible = True
        Else
            PanelQuestion.Visible = False
            btn_DispQuestion.Text = "アンケート" & vbCrLf & "回答修正"
            Panel1.Height = 304
            Me.Height = 370
        End If

    End Sub

    Private Sub LinkAgree_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles LinkAgree.LinkClicked
        'このサイトへリンク
        System.Diagnostics.Process.Start("https://www.vendor.example/hdm_bin/privacy_docs.pdf")
        ' Sets the flag that btn_OK_Click requires after the privacy document has been opened with
        ' the system's default handler.
        LinkAgree.LinkVisited = True
    End Sub

    Private Sub cbAgree_CheckedChanged(sender As Object, e As EventArgs) Handles cbAgree.CheckedChanged
        ' The two checkboxes copy each other. CheckedChanged fires only when the value actually
        ' changes, so the echo stops after one round. Checking cbAgree before the link was visited
        ' opens the document and sets the flag, so agreement always implies the document was
        ' opened.
        cbAgreeBox.Checked = cbAgree.Checked
        If cbAgree.Checked Then
            If Not LinkAgree.LinkVisited Then
                System.Diagnostics.Process.Start("https://www.vendor.example/hdm_bin/privacy_docs.pdf")
                LinkAgree.LinkVisited = True
            End If
        End If
    End Sub

    Private Sub cbAgreeBox_CheckedChanged(sender As Object, e As EventArgs) Handles cbAgreeBox.CheckedChanged
        ' Clicking the box side forwards the value to cbAgree, whose handler applies the
        ' link-opening rule.
        cbAgree.Checked = cbAgreeBox.Checked
    End Sub
End Class
