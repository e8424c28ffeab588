<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class MainForm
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
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.lblWarantee = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.lblLimit = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.lblPass = New System.Windows.Forms.Label()
        Me.lblSerial = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.btn_START = New System.Windows.Forms.Button()
        Me.LblVer = New System.Windows.Forms.Label()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.lblBuyPlace = New System.Windows.Forms.Label()
        Me.lblPhone = New System.Windows.Forms.Label()
        Me.lblCompany = New System.Windows.Forms.Label()
        Me.btn_CHANGEUSER = New System.Windows.Forms.Button()
        Me.LinkLabel1 = New System.Windows.Forms.LinkLabel()
        Me.btnManual = New System.Windows.Forms.Button()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.btnWiFi = New System.Windows.Forms.Button()
        Me.btnExtend = New System.Windows.Forms.Button()
        Me.btn_FirmUPDATE = New System.Windows.Forms.Button()
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.Panel4 = New System.Windows.Forms.Panel()
        Me.lblOptAIM = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.lblOptDPF = New System.Windows.Forms.Label()
        Me.lblOptEU = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.label = New System.Windows.Forms.Label()
        Me.btnOptAIM = New System.Windows.Forms.Button()
        Me.btnOptDPF = New System.Windows.Forms.Button()
        Me.btnOptEU = New System.Windows.Forms.Button()
        Me.Panel1.SuspendLayout()
        Me.Panel2.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel3.SuspendLayout()
        Me.Panel4.SuspendLayout()
        Me.SuspendLayout()
        '
        'btn_OK
        '
        Me.btn_OK.Location = New System.Drawing.Point(340, 187)
        Me.btn_OK.Name = "btn_OK"
        Me.btn_OK.Size = New System.Drawing.Size(120, 40)
        Me.btn_OK.TabIndex = 0
        Me.btn_OK.Text = "終了"
        Me.btn_OK.UseVisualStyleBackColor = True
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.Black
        Me.Panel1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Panel1.Controls.Add(Me.lblWarantee)
        Me.Panel1.Controls.Add(Me.Label5)
        Me.Panel1.Controls.Add(Me.lblLimit)
        Me.Panel1.Controls.Add(Me.Label4)
        Me.Panel1.Controls.Add(Me.lblPass)
        Me.Panel1.Controls.Add(Me.lblSerial)
        Me.Panel1.Controls.Add(Me.Label2)
        Me.Panel1.Controls.Add(Me.Label1)
        Me.Panel1.Location = New System.Drawing.Point(10, 133)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(320, 124)
        Me.Panel1.TabIndex = 3
        '
        'lblWarantee
        '
        Me.lblWarantee.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(210, Byte), Integer), CType(CType(4, Byte), Integer))
        Me.lblWarantee.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblWarantee.Location = New System.Drawing.Point(147, 92)
        Me.lblWarantee.Name = "lblWarantee"
        Me.lblWarantee.Size = New System.Drawing.Size(160, 17)
        Me.lblWarantee.TabIndex = 10
        Me.lblWarantee.Text = "lblWarantee"
        Me.lblWarantee.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label5
        '
        Me.Label5.BackColor = System.Drawing.Color.Transparent
        Me.Label5.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.Label5.Location = New System.Drawing.Point(3, 92)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(135, 17)
        Me.Label5.TabIndex = 9
        Me.Label5.Text = "保証期限"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblLimit
        '
        Me.lblLimit.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(210, Byte), Integer), CType(CType(4, Byte), Integer))
        Me.lblLimit.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblLimit.Location = New System.Drawing.Point(147, 64)
        Me.lblLimit.Name = "lblLimit"
        Me.lblLimit.Size = New System.Drawing.Size(160, 17)
        Me.lblLimit.TabIndex = 8
        Me.lblLimit.Text = "lblLimit"
        Me.lblLimit.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label4
        '
        Me.Label4.BackColor = System.Drawing.Color.Transparent
        Me.Label4.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.Label4.Location = New System.Drawing.Point(3, 64)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(135, 17)
        Me.Label4.TabIndex = 7
        Me.Label4.Text = "使用期限"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblPass
        '
        Me.lblPass.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(210, Byte), Integer), CType(CType(4, Byte), Integer))
        Me.lblPass.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblPass.Location = New System.Drawing.Point(147, 38)
        Me.lblPass.Name = "lblPass"
        Me.lblPass.Size = New System.Drawing.Size(160, 17)
        Me.lblPass.TabIndex = 6
        Me.lblPass.Text = "lblPass"
        Me.lblPass.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblSerial
        '
        Me.lblSerial.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(210, Byte), Integer), CType(CType(4, Byte), Integer))
        Me.lblSerial.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblSerial.Location = New System.Drawing.Point(147, 12)
        Me.lblSerial.Name = "lblSerial"
        Me.lblSerial.Size = New System.Drawing.Size(160, 17)
        Me.lblSerial.TabIndex = 5
        Me.lblSerial.Text = "lblSerial"
        Me.lblSerial.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label2
        '
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.Label2.Location = New System.Drawing.Point(3, 38)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(135, 17)
        Me.Label2.TabIndex = 4
        Me.Label2.Text = "パスワード"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.Label1.Location = New System.Drawing.Point(3, 12)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(135, 17)
        Me.Label1.TabIndex = 3
        Me.Label1.Text = "本体シリアル番号"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'btn_START
        '
        Me.btn_START.Location = New System.Drawing.Point(340, 50)
        Me.btn_START.Name = "btn_START"
        Me.btn_START.Size = New System.Drawing.Size(120, 40)
        Me.btn_START.TabIndex = 7
        Me.btn_START.Text = "HDM350更新"
        Me.btn_START.UseVisualStyleBackColor = True
        '
        'LblVer
        '
        Me.LblVer.BackColor = System.Drawing.Color.Transparent
        Me.LblVer.Location = New System.Drawing.Point(343, 24)
        Me.LblVer.Name = "LblVer"
        Me.LblVer.Size = New System.Drawing.Size(77, 17)
        Me.LblVer.TabIndex = 8
        Me.LblVer.Text = "LblVer"
        Me.LblVer.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Panel2
        '
        Me.Panel2.BackColor = System.Drawing.Color.Black
        Me.Panel2.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Panel2.Controls.Add(Me.lblBuyPlace)
        Me.Panel2.Controls.Add(Me.lblPhone)
        Me.Panel2.Controls.Add(Me.lblCompany)
        Me.Panel2.Location = New System.Drawing.Point(10, 28)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(320, 100)
        Me.Panel2.TabIndex = 9
        '
        'lblBuyPlace
        '
        Me.lblBuyPlace.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(210, Byte), Integer), CType(CType(4, Byte), Integer))
        Me.lblBuyPlace.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblBuyPlace.Location = New System.Drawing.Point(10, 64)
        Me.lblBuyPlace.Name = "lblBuyPlace"
        Me.lblBuyPlace.Size = New System.Drawing.Size(296, 17)
        Me.lblBuyPlace.TabIndex = 11
        Me.lblBuyPlace.Text = "lblBuyPlace"
        Me.lblBuyPlace.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblPhone
        '
        Me.lblPhone.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(210, Byte), Integer), CType(CType(4, Byte), Integer))
        Me.lblPhone.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblPhone.Location = New System.Drawing.Point(10, 38)
        Me.lblPhone.Name = "lblPhone"
        Me.lblPhone.Size = New System.Drawing.Size(296, 17)
        Me.lblPhone.TabIndex = 10
        Me.lblPhone.Text = "lblPhone"
        Me.lblPhone.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblCompany
        '
        Me.lblCompany.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(210, Byte), Integer), CType(CType(4, Byte), Integer))
        Me.lblCompany.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblCompany.Location = New System.Drawing.Point(10, 12)
        Me.lblCompany.Name = "lblCompany"
        Me.lblCompany.Size = New System.Drawing.Size(296, 17)
        Me.lblCompany.TabIndex = 9
        Me.lblCompany.Text = "lblCompany"
        Me.lblCompany.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'btn_CHANGEUSER
        '
        Me.btn_CHANGEUSER.Location = New System.Drawing.Point(340, 96)
        Me.btn_CHANGEUSER.Name = "btn_CHANGEUSER"
        Me.btn_CHANGEUSER.Size = New System.Drawing.Size(120, 40)
        Me.btn_CHANGEUSER.TabIndex = 5
        Me.btn_CHANGEUSER.Text = "登録情報編集"
        Me.btn_CHANGEUSER.UseVisualStyleBackColor = True
        '
        'LinkLabel1
        '
        Me.LinkLabel1.BackColor = System.Drawing.Color.Transparent
        Me.LinkLabel1.Location = New System.Drawing.Point(53, 3)
        Me.LinkLabel1.Name = "LinkLabel1"
        Me.LinkLabel1.Size = New System.Drawing.Size(274, 19)
        Me.LinkLabel1.TabIndex = 13
        Me.LinkLabel1.TabStop = True
        Me.LinkLabel1.Text = "LinkLabel1"
        Me.LinkLabel1.TextAlign = System.Drawing.ContentAlignment.BottomRight
        '
        'btnManual
        '
        Me.btnManual.Location = New System.Drawing.Point(340, 142)
        Me.btnManual.Name = "btnManual"
        Me.btnManual.Size = New System.Drawing.Size(120, 40)
        Me.btnManual.TabIndex = 15
        Me.btnManual.Text = "取扱説明書"
        Me.btnManual.UseVisualStyleBackColor = True
        '
        'PictureBox1
        '
        Me.PictureBox1.BackColor = System.Drawing.Color.Transparent
        Me.PictureBox1.Image = My.Resources.Resources.icon_base
        Me.PictureBox1.Location = New System.Drawing.Point(426, 7)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(36, 36)
        Me.PictureBox1.TabIndex = 17
        Me.PictureBox1.TabStop = False
        '
        'Label9
        '
        Me.Label9.BackColor = System.Drawing.Color.Transparent
        Me.Label9.Location = New System.Drawing.Point(343, 6)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(77, 17)
        Me.Label9.TabIndex = 18
        Me.Label9.Text = "Version"
        Me.Label9.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'btnWiFi
        '
        Me.btnWiFi.Location = New System.Drawing.Point(5, 69)
        Me.btnWiFi.Name = "btnWiFi"
        Me.btnWiFi.Size = New System.Drawing.Size(120, 24)
        Me.btnWiFi.TabIndex = 12
        Me.btnWiFi.Text = "Wi-Fi設定"
        Me.btnWiFi.UseVisualStyleBackColor = True
        Me.btnWiFi.Visible = False
        '
        'btnExtend
        '
        Me.btnExtend.Location = New System.Drawing.Point(5, 39)
        Me.btnExtend.Name = "btnExtend"
        Me.btnExtend.Size = New System.Drawing.Size(120, 24)
        Me.btnExtend.TabIndex = 11
        Me.btnExtend.Text = "ﾊﾟｽﾜｰﾄﾞｶｰﾄﾞの登録"
        Me.btnExtend.UseVisualStyleBackColor = True
        Me.btnExtend.Visible = False
        '
        'btn_FirmUPDATE
        '
        Me.btn_FirmUPDATE.Location = New System.Drawing.Point(5, 9)
        Me.btn_FirmUPDATE.Name = "btn_FirmUPDATE"
        Me.btn_FirmUPDATE.Size = New System.Drawing.Size(120, 24)
        Me.btn_FirmUPDATE.TabIndex = 14
        Me.btn_FirmUPDATE.Text = "タブレットファーム更新"
        Me.btn_FirmUPDATE.UseVisualStyleBackColor = True
        Me.btn_FirmUPDATE.Visible = False
        '
        'Panel3
        '
        Me.Panel3.Controls.Add(Me.btn_FirmUPDATE)
        Me.Panel3.Controls.Add(Me.btnExtend)
        Me.Panel3.Controls.Add(Me.btnWiFi)
        Me.Panel3.Location = New System.Drawing.Point(12, 294)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(41, 32)
        Me.Panel3.TabIndex = 16
        Me.Panel3.Visible = False
        '
        'Panel4
        '
        Me.Panel4.Controls.Add(Me.lblOptAIM)
        Me.Panel4.Controls.Add(Me.Label7)
        Me.Panel4.Controls.Add(Me.lblOptDPF)
        Me.Panel4.Controls.Add(Me.lblOptEU)
        Me.Panel4.Controls.Add(Me.Label6)
        Me.Panel4.Controls.Add(Me.label)
        Me.Panel4.Controls.Add(Me.btnOptAIM)
        Me.Panel4.Controls.Add(Me.btnOptDPF)
        Me.Panel4.Controls.Add(Me.btnOptEU)
        Me.Panel4.Location = New System.Drawing.Point(75, 424)
        Me.Panel4.Name = "Panel4"
        Me.Panel4.Size = New System.Drawing.Size(360, 267)
        Me.Panel4.TabIndex = 20
        Me.Panel4.Visible = False
        '
        'lblOptAIM
        '
        Me.lblOptAIM.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(210, Byte), Integer), CType(CType(4, Byte), Integer))
        Me.lblOptAIM.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblOptAIM.Location = New System.Drawing.Point(173, 205)
        Me.lblOptAIM.Name = "lblOptAIM"
        Me.lblOptAIM.Size = New System.Drawing.Size(160, 17)
        Me.lblOptAIM.TabIndex = 28
        Me.lblOptAIM.Text = "lblOptAIM"
        Me.lblOptAIM.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label7
        '
        Me.Label7.BackColor = System.Drawing.Color.Transparent
        Me.Label7.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.Label7.Location = New System.Drawing.Point(29, 205)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(135, 17)
        Me.Label7.TabIndex = 27
        Me.Label7.Text = "エーミングモードソフト"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblOptDPF
        '
        Me.lblOptDPF.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(210, Byte), Integer), CType(CType(4, Byte), Integer))
        Me.lblOptDPF.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblOptDPF.Location = New System.Drawing.Point(173, 176)
        Me.lblOptDPF.Name = "lblOptDPF"
        Me.lblOptDPF.Size = New System.Drawing.Size(160, 17)
        Me.lblOptDPF.TabIndex = 26
        Me.lblOptDPF.Text = "lblOptDPF"
        Me.lblOptDPF.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblOptEU
        '
        Me.lblOptEU.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(210, Byte), Integer), CType(CType(4, Byte), Integer))
        Me.lblOptEU.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblOptEU.Location = New System.Drawing.Point(173, 146)
        Me.lblOptEU.Name = "lblOptEU"
        Me.lblOptEU.Size = New System.Drawing.Size(160, 17)
        Me.lblOptEU.TabIndex = 25
        Me.lblOptEU.Text = "lblOptEU"
        Me.lblOptEU.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label6
        '
        Me.Label6.BackColor = System.Drawing.Color.Transparent
        Me.Label6.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.Label6.Location = New System.Drawing.Point(29, 176)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(135, 17)
        Me.Label6.TabIndex = 24
        Me.Label6.Text = "国産トラックDPFソフト"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'label
        '
        Me.label.BackColor = System.Drawing.Color.Transparent
        Me.label.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.label.Location = New System.Drawing.Point(28, 146)
        Me.label.Name = "label"
        Me.label.Size = New System.Drawing.Size(135, 17)
        Me.label.TabIndex = 23
        Me.label.Text = "輸入車ソフト"
        Me.label.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'btnOptAIM
        '
        Me.btnOptAIM.Location = New System.Drawing.Point(120, 90)
        Me.btnOptAIM.Name = "btnOptAIM"
        Me.btnOptAIM.Size = New System.Drawing.Size(120, 40)
        Me.btnOptAIM.TabIndex = 22
        Me.btnOptAIM.Text = "エーミングモードソフト" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "追加申込"
        Me.btnOptAIM.UseVisualStyleBackColor = True
        '
        'btnOptDPF
        '
        Me.btnOptDPF.Location = New System.Drawing.Point(120, 44)
        Me.btnOptDPF.Name = "btnOptDPF"
        Me.btnOptDPF.Size = New System.Drawing.Size(120, 40)
        Me.btnOptDPF.TabIndex = 21
        Me.btnOptDPF.Text = "国産トラックDPFソフト" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "追加申込"
        Me.btnOptDPF.UseVisualStyleBackColor = True
        '
        'btnOptEU
        '
        Me.btnOptEU.Location = New System.Drawing.Point(120, -2)
        Me.btnOptEU.Name = "btnOptEU"
        Me.btnOptEU.Size = New System.Drawing.Size(120, 40)
        Me.btnOptEU.TabIndex = 20
        Me.btnOptEU.Text = "輸入車ソフト" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "追加申込"
        Me.btnOptEU.UseVisualStyleBackColor = True
        '
        'MainForm
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(100, Byte), Integer))
        Me.BackgroundImage = My.Resources.Resources.背景2
        Me.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.ClientSize = New System.Drawing.Size(474, 267)
        Me.ControlBox = False
        Me.Controls.Add(Me.Panel4)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.PictureBox1)
        Me.Controls.Add(Me.Panel3)
        Me.Controls.Add(Me.btnManual)
        Me.Controls.Add(Me.btn_CHANGEUSER)
        Me.Controls.Add(Me.LinkLabel1)
        Me.Controls.Add(Me.Panel2)
        Me.Controls.Add(Me.LblVer)
        Me.Controls.Add(Me.btn_START)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.btn_OK)
        Me.DoubleBuffered = True
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Name = "MainForm"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "HDM-350アップデートツール"
        Me.Panel1.ResumeLayout(False)
        Me.Panel2.ResumeLayout(False)
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel3.ResumeLayout(False)
        Me.Panel4.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents btn_OK As System.Windows.Forms.Button
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents lblPass As System.Windows.Forms.Label
    Friend WithEvents lblSerial As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents btn_START As System.Windows.Forms.Button
    Friend WithEvents LblVer As System.Windows.Forms.Label
    Friend WithEvents lblLimit As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents lblBuyPlace As System.Windows.Forms.Label
    Friend WithEvents lblPhone As System.Windows.Forms.Label
    Friend WithEvents lblCompany As System.Windows.Forms.Label
    Friend WithEvents btn_CHANGEUSER As System.Windows.Forms.Button
    Friend WithEvents LinkLabel1 As System.Windows.Forms.LinkLabel
    Friend WithEvents lblWarantee As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents btnManual As System.Windows.Forms.Button
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents btnWiFi As System.Windows.Forms.Button
    Friend WithEvents btnExtend As System.Windows.Forms.Button
    Friend WithEvents btn_FirmUPDATE As System.Windows.Forms.Button
    Friend WithEvents Panel3 As System.Windows.Forms.Panel
    Friend WithEvents Panel4 As System.Windows.Forms.Panel
    Friend WithEvents lblOptAIM As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents lblOptDPF As System.Windows.Forms.Label
    Friend WithEvents lblOptEU As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents label As System.Windows.Forms.Label
    Friend WithEvents btnOptAIM As System.Windows.Forms.Button
    Friend WithEvents btnOptDPF As System.Windows.Forms.Button
    Friend WithEvents btnOptEU As System.Windows.Forms.Button

End Class
