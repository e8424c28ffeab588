<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class AccForm
    Inherits System.Windows.Forms.Form

    'フォームがコンポーネントの一覧をクリーンアップするために dispose をオーバーライドします。
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Windows フォーム デザイナーで必要です。
    Private components As System.ComponentModel.IContainer

    'メモ: 以下のプロシージャは Windows フォーム デザイナーで必要です。
    'Windows フォーム デザイナーを使用して変更できます。  
    'コード エディターを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.btn_OK = New System.Windows.Forms.Button()
        Me.btn_CANCEL = New System.Windows.Forms.Button()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.PanelQuestion = New System.Windows.Forms.Panel()
        Me.cmbQuestion2 = New System.Windows.Forms.ComboBox()
        Me.cmbQuestion1 = New System.Windows.Forms.ComboBox()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.lblQuestion2 = New System.Windows.Forms.Label()
        Me.lblQuestion1 = New System.Windows.Forms.Label()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.lblBuyPlace = New System.Windows.Forms.TextBox()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.cmbPref = New System.Windows.Forms.ComboBox()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.lblPost = New System.Windows.Forms.TextBox()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.lblTantouKana = New System.Windows.Forms.TextBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.lblSecName = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.lblComKana = New System.Windows.Forms.TextBox()
        Me.lblMail = New System.Windows.Forms.TextBox()
        Me.lblFax = New System.Windows.Forms.TextBox()
        Me.lblTel = New System.Windows.Forms.TextBox()
        Me.lblCity = New System.Windows.Forms.TextBox()
        Me.lblComName = New System.Windows.Forms.TextBox()
        Me.lblTantouName = New System.Windows.Forms.TextBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.cbMail = New System.Windows.Forms.CheckBox()
        Me.lblComment = New System.Windows.Forms.Label()
        Me.cbAgree = New System.Windows.Forms.CheckBox()
        Me.LinkAgree = New System.Windows.Forms.LinkLabel()
        Me.cbAgreeBox = New System.Windows.Forms.CheckBox()
        Me.btn_DispQuestion = New System.Windows.Forms.Button()
        Me.Panel1.SuspendLayout()
        Me.PanelQuestion.SuspendLayout()
        Me.SuspendLayout()
        '
        'btn_OK
        '
        Me.btn_OK.Location = New System.Drawing.Point(486, 154)
        Me.btn_OK.Name = "btn_OK"
        Me.btn_OK.Size = New System.Drawing.Size(120, 40)
        Me.btn_OK.TabIndex = 13
        Me.btn_OK.Text = "更新"
        Me.btn_OK.UseVisualStyleBackColor = True
        '
        'btn_CANCEL
        '
        Me.btn_CANCEL.Location = New System.Drawing.Point(486, 200)
        Me.btn_CANCEL.Name = "btn_CANCEL"
        Me.btn_CANCEL.Size = New System.Drawing.Size(120, 40)
        Me.btn_CANCEL.TabIndex = 14
        Me.btn_CANCEL.Text = "キャンセル"
        Me.btn_CANCEL.UseVisualStyleBackColor = True
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.Black
        Me.Panel1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Panel1.Controls.Add(Me.PanelQuestion)
        Me.Panel1.Controls.Add(Me.Label13)
        Me.Panel1.Controls.Add(Me.lblBuyPlace)
        Me.Panel1.Controls.Add(Me.Label12)
        Me.Panel1.Controls.Add(Me.cmbPref)
        Me.Panel1.Controls.Add(Me.Label11)
        Me.Panel1.Controls.Add(Me.lblPost)
        Me.Panel1.Controls.Add(Me.Label10)
        Me.Panel1.Controls.Add(Me.lblTantouKana)
        Me.Panel1.Controls.Add(Me.Label9)
        Me.Panel1.Controls.Add(Me.Label4)
        Me.Panel1.Controls.Add(Me.lblSecName)
        Me.Panel1.Controls.Add(Me.Label3)
        Me.Panel1.Controls.Add(Me.lblComKana)
        Me.Panel1.Controls.Add(Me.lblMail)
        Me.Panel1.Controls.Add(Me.lblFax)
        Me.Panel1.Controls.Add(Me.lblTel)
        Me.Panel1.Controls.Add(Me.lblCity)
        Me.Panel1.Controls.Add(Me.lblComName)
        Me.Panel1.Controls.Add(Me.lblTantouName)
        Me.Panel1.Controls.Add(Me.Label7)
        Me.Panel1.Controls.Add(Me.Label8)
        Me.Panel1.Controls.Add(Me.Label5)
        Me.Panel1.Controls.Add(Me.Label6)
        Me.Panel1.Controls.Add(Me.Label2)
        Me.Panel1.Controls.Add(Me.Label1)
        Me.Panel1.Location = New System.Drawing.Point(10, 25)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(470, 304)
        Me.Panel1.TabIndex = 4
        '
        'PanelQuestion
        '
        Me.PanelQuestion.Controls.Add(Me.cmbQuestion2)
        Me.PanelQuestion.Controls.Add(Me.cmbQuestion1)
        Me.PanelQuestion.Controls.Add(Me.Label16)
        Me.PanelQuestion.Controls.Add(Me.lblQuestion2)
        Me.PanelQuestion.Controls.Add(Me.lblQuestion1)
        Me.PanelQuestion.Controls.Add(Me.Label14)
        Me.PanelQuestion.Location = New System.Drawing.Point(17, 298)
        Me.PanelQuestion.Name = "PanelQuestion"
        Me.PanelQuestion.Size = New System.Drawing.Size(439, 152)
        Me.PanelQuestion.TabIndex = 31
        '
        'cmbQuestion2
        '
        Me.cmbQuestion2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbQuestion2.FormattingEnabled = True
        Me.cmbQuestion2.Location = New System.Drawing.Point(205, 113)
        Me.cmbQuestion2.Name = "cmbQuestion2"
        Me.cmbQuestion2.Size = New System.Drawing.Size(218, 20)
        Me.cmbQuestion2.TabIndex = 32
        '
        'cmbQuestion1
        '
        Me.cmbQuestion1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbQuestion1.FormattingEnabled = True
        Me.cmbQuestion1.Location = New System.Drawing.Point(88, 58)
        Me.cmbQuestion1.Name = "cmbQuestion1"
        Me.cmbQuestion1.Size = New System.Drawing.Size(335, 20)
        Me.cmbQuestion1.TabIndex = 31
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.ForeColor = System.Drawing.Color.White
        Me.Label16.Location = New System.Drawing.Point(35, 116)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(96, 12)
        Me.Label16.TabIndex = 3
        Me.Label16.Text = "整備主任者を含む"
        '
        'lblQuestion2
        '
        Me.lblQuestion2.AutoSize = True
        Me.lblQuestion2.ForeColor = System.Drawing.Color.White
        Me.lblQuestion2.Location = New System.Drawing.Point(18, 90)
        Me.lblQuestion2.Name = "lblQuestion2"
        Me.lblQuestion2.Size = New System.Drawing.Size(216, 12)
        Me.lblQuestion2.TabIndex = 2
        Me.lblQuestion2.Text = "２．貴社の整備要員人数をお聞かせ下さい。"
        '
        'lblQuestion1
        '
        Me.lblQuestion1.AutoSize = True
        Me.lblQuestion1.ForeColor = System.Drawing.Color.White
        Me.lblQuestion1.Location = New System.Drawing.Point(18, 38)
        Me.lblQuestion1.Name = "lblQuestion1"
        Me.lblQuestion1.Size = New System.Drawing.Size(168, 12)
        Me.lblQuestion1.TabIndex = 1
        Me.lblQuestion1.Text = "１．貴社の業態をお聞かせ下さい。"
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.ForeColor = System.Drawing.Color.White
        Me.Label14.Location = New System.Drawing.Point(18, 14)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(242, 12)
        Me.Label14.TabIndex = 0
        Me.Label14.Text = "お手数ですが、アンケートのご協力をお願いします。"
        '
        'Label13
        '
        Me.Label13.Font = New System.Drawing.Font("MS UI Gothic", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label13.ForeColor = System.Drawing.Color.OrangeRed
        Me.Label13.Location = New System.Drawing.Point(3, 170)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(133, 33)
        Me.Label13.TabIndex = 30
        Me.Label13.Text = "番地・部屋番号まで入力"
        Me.Label13.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblBuyPlace
        '
        Me.lblBuyPlace.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.lblBuyPlace.Location = New System.Drawing.Point(149, 273)
        Me.lblBuyPlace.MaxLength = 45
        Me.lblBuyPlace.Name = "lblBuyPlace"
        Me.lblBuyPlace.Size = New System.Drawing.Size(307, 19)
        Me.lblBuyPlace.TabIndex = 29
        Me.lblBuyPlace.Text = "lblBuyPlace"
        '
        'Label12
        '
        Me.Label12.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.Label12.Location = New System.Drawing.Point(15, 274)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(121, 17)
        Me.Label12.TabIndex = 28
        Me.Label12.Text = "購入店"
        Me.Label12.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'cmbPref
        '
        Me.cmbPref.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbPref.FormattingEnabled = True
        Me.cmbPref.Location = New System.Drawing.Point(149, 129)
        Me.cmbPref.Name = "cmbPref"
        Me.cmbPref.Size = New System.Drawing.Size(307, 20)
        Me.cmbPref.TabIndex = 7
        '
        'Label11
        '
        Me.Label11.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.Label11.Location = New System.Drawing.Point(15, 131)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(121, 17)
        Me.Label11.TabIndex = 26
        Me.Label11.Text = "都道府県"
        Me.Label11.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblPost
        '
        Me.lblPost.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.lblPost.Location = New System.Drawing.Point(149, 110)
        Me.lblPost.MaxLength = 8
        Me.lblPost.Name = "lblPost"
        Me.lblPost.Size = New System.Drawing.Size(307, 19)
        Me.lblPost.TabIndex = 6
        Me.lblPost.Text = "lblPost"
        '
        'Label10
        '
        Me.Label10.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.Label10.Location = New System.Drawing.Point(15, 111)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(121, 17)
        Me.Label10.TabIndex = 24
        Me.Label10.Text = "〒"
        Me.Label10.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblTantouKana
        '
        Me.lblTantouKana.ImeMode = System.Windows.Forms.ImeMode.Katakana
        Me.lblTantouKana.Location = New System.Drawing.Point(149, 85)
        Me.lblTantouKana.MaxLength = 32
        Me.lblTantouKana.Name = "lblTantouKana"
        Me.lblTantouKana.Size = New System.Drawing.Size(307, 19)
        Me.lblTantouKana.TabIndex = 5
        Me.lblTantouKana.Text = "lblTantouKana"
        '
        'Label9
        '
        Me.Label9.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.Label9.Location = New System.Drawing.Point(15, 86)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(121, 17)
        Me.Label9.TabIndex = 22
        Me.Label9.Text = "担当者カナ"
        Me.Label9.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label4
        '
        Me.Label4.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.Label4.Location = New System.Drawing.Point(15, 48)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(121, 17)
        Me.Label4.TabIndex = 21
        Me.Label4.Text = "部署"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblSecName
        '
        Me.lblSecName.ImeMode = System.Windows.Forms.ImeMode.[On]
        Me.lblSecName.Location = New System.Drawing.Point(149, 47)
        Me.lblSecName.MaxLength = 32
        Me.lblSecName.Name = "lblSecName"
        Me.lblSecName.Size = New System.Drawing.Size(307, 19)
        Me.lblSecName.TabIndex = 3
        Me.lblSecName.Text = "lblSecName"
        '
        'Label3
        '
        Me.Label3.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.Label3.Location = New System.Drawing.Point(15, 29)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(121, 17)
        Me.Label3.TabIndex = 19
        Me.Label3.Text = "会社カナ"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblComKana
        '
        Me.lblComKana.ImeMode = System.Windows.Forms.ImeMode.Katakana
        Me.lblComKana.Location = New System.Drawing.Point(149, 28)
        Me.lblComKana.MaxLength = 32
        Me.lblComKana.Name = "lblComKana"
        Me.lblComKana.Size = New System.Drawing.Size(307, 19)
        Me.lblComKana.TabIndex = 2
        Me.lblComKana.Text = "lblComKana"
        '
        'lblMail
        '
        Me.lblMail.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.lblMail.Location = New System.Drawing.Point(149, 247)
        Me.lblMail.MaxLength = 160
        Me.lblMail.Name = "lblMail"
        Me.lblMail.Size = New System.Drawing.Size(307, 19)
        Me.lblMail.TabIndex = 11
        Me.lblMail.Text = "lblMail"
        '
        'lblFax
        '
        Me.lblFax.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.lblFax.Location = New System.Drawing.Point(149, 228)
        Me.lblFax.MaxLength = 20
        Me.lblFax.Name = "lblFax"
        Me.lblFax.Size = New System.Drawing.Size(307, 19)
        Me.lblFax.TabIndex = 10
        Me.lblFax.Text = "lblFax"
        '
        'lblTel
        '
        Me.lblTel.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.lblTel.Location = New System.Drawing.Point(149, 209)
        Me.lblTel.MaxLength = 20
        Me.lblTel.Name = "lblTel"
        Me.lblTel.Size = New System.Drawing.Size(307, 19)
        Me.lblTel.TabIndex = 9
        Me.lblTel.Text = "lblTel"
        '
        'lblCity
        '
        Me.lblCity.ImeMode = System.Windows.Forms.ImeMode.[On]
        Me.lblCity.Location = New System.Drawing.Point(149, 149)
        Me.lblCity.MaxLength = 120
        Me.lblCity.Multiline = True
        Me.lblCity.Name = "lblCity"
        Me.lblCity.Size = New System.Drawing.Size(307, 54)
        Me.lblCity.TabIndex = 8
        Me.lblCity.Text = "lblCity"
        '
        'lblComName
        '
        Me.lblComName.ImeMode = System.Windows.Forms.ImeMode.[On]
        Me.lblComName.Location = New System.Drawing.Point(149, 9)
        Me.lblComName.MaxLength = 32
        Me.lblComName.Name = "lblComName"
        Me.lblComName.Size = New System.Drawing.Size(307, 19)
        Me.lblComName.TabIndex = 1
        Me.lblComName.Text = "lblComName"
        '
        'lblTantouName
        '
        Me.lblTantouName.ImeMode = System.Windows.Forms.ImeMode.[On]
        Me.lblTantouName.Location = New System.Drawing.Point(149, 66)
        Me.lblTantouName.MaxLength = 32
        Me.lblTantouName.Name = "lblTantouName"
        Me.lblTantouName.Size = New System.Drawing.Size(307, 19)
        Me.lblTantouName.TabIndex = 4
        Me.lblTantouName.Text = "lblTantouName"
        '
        'Label7
        '
        Me.Label7.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.Label7.Location = New System.Drawing.Point(15, 248)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(121, 17)
        Me.Label7.TabIndex = 10
        Me.Label7.Text = "メールアドレス"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label8
        '
        Me.Label8.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.Label8.Location = New System.Drawing.Point(15, 229)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(121, 17)
        Me.Label8.TabIndex = 9
        Me.Label8.Text = "ファックス"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label5
        '
        Me.Label5.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.Label5.Location = New System.Drawing.Point(15, 210)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(121, 17)
        Me.Label5.TabIndex = 8
        Me.Label5.Text = "電話"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label6
        '
        Me.Label6.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.Label6.Location = New System.Drawing.Point(15, 150)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(121, 17)
        Me.Label6.TabIndex = 7
        Me.Label6.Text = "住所"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label2
        '
        Me.Label2.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.Label2.Location = New System.Drawing.Point(15, 10)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(121, 17)
        Me.Label2.TabIndex = 4
        Me.Label2.Text = "会社名"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label1
        '
        Me.Label1.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.Label1.Location = New System.Drawing.Point(15, 67)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(121, 17)
        Me.Label1.TabIndex = 3
        Me.Label1.Text = "担当者名"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'cbMail
        '
        Me.cbMail.AutoSize = True
        Me.cbMail.BackColor = System.Drawing.Color.Transparent
        Me.cbMail.Location = New System.Drawing.Point(495, 44)
        Me.cbMail.Name = "cbMail"
        Me.cbMail.Size = New System.Drawing.Size(106, 16)
        Me.cbMail.TabIndex = 30
        Me.cbMail.TabStop = False
        Me.cbMail.Text = "登録メールを送る"
        Me.cbMail.UseVisualStyleBackColor = False
        '
        'lblComment
        '
        Me.lblComment.BackColor = System.Drawing.Color.Transparent
        Me.lblComment.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblComment.Location = New System.Drawing.Point(10, 2)
        Me.lblComment.Name = "lblComment"
        Me.lblComment.Size = New System.Drawing.Size(509, 20)
        Me.lblComment.TabIndex = 31
        Me.lblComment.Text = "HDM350の使用の前に、ユーザ情報の登録を行ってください。"
        Me.lblComment.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'cbAgree
        '
        Me.cbAgree.Appearance = System.Windows.Forms.Appearance.Button
        Me.cbAgree.BackColor = System.Drawing.Color.Transparent
        Me.cbAgree.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.cbAgree.Location = New System.Drawing.Point(511, 69)
        Me.cbAgree.Name = "cbAgree"
        Me.cbAgree.Size = New System.Drawing.Size(95, 59)
        Me.cbAgree.TabIndex = 32
        Me.cbAgree.TabStop = False
        Me.cbAgree.Text = "個人情報" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "保護方針に" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "同意する"
        Me.cbAgree.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.cbAgree.UseVisualStyleBackColor = False
        '
        'LinkAgree
        '
        Me.LinkAgree.BackColor = System.Drawing.Color.Transparent
        Me.LinkAgree.Location = New System.Drawing.Point(486, 129)
        Me.LinkAgree.Name = "LinkAgree"
        Me.LinkAgree.Size = New System.Drawing.Size(120, 19)
        Me.LinkAgree.TabIndex = 33
        Me.LinkAgree.TabStop = True
        Me.LinkAgree.Text = "個人情報保護方針"
        Me.LinkAgree.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        '
        'cbAgreeBox
        '
        Me.cbAgreeBox.AutoSize = True
        Me.cbAgreeBox.BackColor = System.Drawing.Color.Transparent
        Me.cbAgreeBox.Location = New System.Drawing.Point(493, 91)
        Me.cbAgreeBox.Name = "cbAgreeBox"
        Me.cbAgreeBox.Size = New System.Drawing.Size(15, 14)
        Me.cbAgreeBox.TabIndex = 34
        Me.cbAgreeBox.TabStop = False
        Me.cbAgreeBox.UseVisualStyleBackColor = False
        '
        'btn_DispQuestion
        '
        Me.btn_DispQuestion.Location = New System.Drawing.Point(486, 250)
        Me.btn_DispQuestion.Name = "btn_DispQuestion"
        Me.btn_DispQuestion.Size = New System.Drawing.Size(120, 69)
        Me.btn_DispQuestion.TabIndex = 35
        Me.btn_DispQuestion.Text = "アンケート" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "回答修正"
        Me.btn_DispQuestion.UseVisualStyleBackColor = True
        '
        'AccForm
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(100, Byte), Integer))
        Me.BackgroundImage = My.Resources.Resources.背景2
        Me.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.ClientSize = New System.Drawing.Size(618, 341)
        Me.ControlBox = False
        Me.Controls.Add(Me.btn_DispQuestion)
        Me.Controls.Add(Me.cbAgreeBox)
        Me.Controls.Add(Me.LinkAgree)
        Me.Controls.Add(Me.cbAgree)
        Me.Controls.Add(Me.lblComment)
        Me.Controls.Add(Me.cbMail)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.btn_CANCEL)
        Me.Controls.Add(Me.btn_OK)
        Me.DoubleBuffered = True
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "AccForm"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "ユーザー登録情報"
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.PanelQuestion.ResumeLayout(False)
        Me.PanelQuestion.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents btn_OK As System.Windows.Forms.Button
    Friend WithEvents btn_CANCEL As System.Windows.Forms.Button
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents lblFax As System.Windows.Forms.TextBox
    Friend WithEvents lblTel As System.Windows.Forms.TextBox
    Friend WithEvents lblCity As System.Windows.Forms.TextBox
    Friend WithEvents lblComName As System.Windows.Forms.TextBox
    Friend WithEvents lblTantouName As System.Windows.Forms.TextBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents lblPost As System.Windows.Forms.TextBox
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents lblTantouKana As System.Windows.Forms.TextBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents lblSecName As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents lblComKana As System.Windows.Forms.TextBox
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents cmbPref As System.Windows.Forms.ComboBox
    Friend WithEvents lblBuyPlace As System.Windows.Forms.TextBox
    Friend WithEvents lblMail As System.Windows.Forms.TextBox
    Friend WithEvents cbMail As System.Windows.Forms.CheckBox
    Friend WithEvents lblComment As System.Windows.Forms.Label
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents cbAgree As System.Windows.Forms.CheckBox
    Friend WithEvents LinkAgree As System.Windows.Forms.LinkLabel
    Friend WithEvents cbAgreeBox As System.Windows.Forms.CheckBox
    Friend WithEvents PanelQuestion As System.Windows.Forms.Panel
    Friend WithEvents cmbQuestion2 As System.Windows.Forms.ComboBox
    Friend WithEvents cmbQuestion1 As System.Windows.Forms.ComboBox
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents lblQuestion2 As System.Windows.Forms.Label
    Friend WithEvents lblQuestion1 As System.Windows.Forms.Label
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents btn_DispQuestion As System.Windows.Forms.Button
End Class
