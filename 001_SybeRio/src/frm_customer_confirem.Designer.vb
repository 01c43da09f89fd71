<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frm_customer_confirem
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

    'Windows フォーム デザイナで必要です。
    Private components As System.ComponentModel.IContainer

    'メモ: 以下のプロシージャは Windows フォーム デザイナで必要です。
    'Windows フォーム デザイナを使用して変更できます。
    'コード エディタを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.btn_back = New System.Windows.Forms.Button
        Me.pic_rogo = New System.Windows.Forms.PictureBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.lbl_customer_cd = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.lbl_recognition = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.txt_name = New System.Windows.Forms.TextBox
        Me.Label5 = New System.Windows.Forms.Label
        Me.txt_name_kana = New System.Windows.Forms.TextBox
        Me.Label6 = New System.Windows.Forms.Label
        Me.lbl_zip = New System.Windows.Forms.Label
        Me.Label7 = New System.Windows.Forms.Label
        Me.txt_address = New System.Windows.Forms.TextBox
        Me.Label8 = New System.Windows.Forms.Label
        Me.txt_address2 = New System.Windows.Forms.TextBox
        Me.Label9 = New System.Windows.Forms.Label
        Me.lbl_phone = New System.Windows.Forms.Label
        Me.Label10 = New System.Windows.Forms.Label
        Me.lbl_fax = New System.Windows.Forms.Label
        Me.Label11 = New System.Windows.Forms.Label
        Me.lbl_mobile = New System.Windows.Forms.Label
        Me.Label12 = New System.Windows.Forms.Label
        Me.lbl_mail = New System.Windows.Forms.Label
        Me.Label13 = New System.Windows.Forms.Label
        Me.lbl_birthday = New System.Windows.Forms.Label
        Me.Label14 = New System.Windows.Forms.Label
        Me.lbl_sex = New System.Windows.Forms.Label
        Me.Label15 = New System.Windows.Forms.Label
        Me.lbl_kind = New System.Windows.Forms.Label
        Me.Label16 = New System.Windows.Forms.Label
        Me.lbl_rank = New System.Windows.Forms.Label
        Me.lbl_attribute = New System.Windows.Forms.Label
        Me.lbl_attribute_value = New System.Windows.Forms.Label
        Me.lbl_attribute1 = New System.Windows.Forms.Label
        Me.lbl_attribute_value1 = New System.Windows.Forms.Label
        Me.lbl_attribute2 = New System.Windows.Forms.Label
        Me.lbl_attribute_value2 = New System.Windows.Forms.Label
        Me.Label17 = New System.Windows.Forms.Label
        Me.lbl_salesman = New System.Windows.Forms.Label
        Me.lbl_salesman_cd = New System.Windows.Forms.Label
        Me.Label18 = New System.Windows.Forms.Label
        Me.txt_memo = New System.Windows.Forms.TextBox
        Me.Label19 = New System.Windows.Forms.Label
        Me.lbl_job = New System.Windows.Forms.Label
        Me.Label20 = New System.Windows.Forms.Label
        Me.lbl_corp_name = New System.Windows.Forms.Label
        Me.Label21 = New System.Windows.Forms.Label
        Me.lbl_section = New System.Windows.Forms.Label
        Me.Label22 = New System.Windows.Forms.Label
        Me.lbl_post = New System.Windows.Forms.Label
        Me.Label23 = New System.Windows.Forms.Label
        Me.lbl_job_zip = New System.Windows.Forms.Label
        Me.Label24 = New System.Windows.Forms.Label
        Me.txt_job_address = New System.Windows.Forms.TextBox
        Me.Label25 = New System.Windows.Forms.Label
        Me.txt_job_address2 = New System.Windows.Forms.TextBox
        Me.Label26 = New System.Windows.Forms.Label
        Me.lbl_job_phone = New System.Windows.Forms.Label
        Me.Label27 = New System.Windows.Forms.Label
        Me.lbl_job_direct = New System.Windows.Forms.Label
        Me.Label28 = New System.Windows.Forms.Label
        Me.lbl_job_fax = New System.Windows.Forms.Label
        Me.Label29 = New System.Windows.Forms.Label
        Me.lbl_job_mail = New System.Windows.Forms.Label
        Me.Label30 = New System.Windows.Forms.Label
        Me.txt_job_memo = New System.Windows.Forms.TextBox
        Me.Label31 = New System.Windows.Forms.Label
        Me.btn_regist = New System.Windows.Forms.Button
        CType(Me.pic_rogo, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'btn_back
        '
        Me.btn_back.BackColor = System.Drawing.Color.Gainsboro
        Me.btn_back.Location = New System.Drawing.Point(16, 8)
        Me.btn_back.Name = "btn_back"
        Me.btn_back.Size = New System.Drawing.Size(120, 34)
        Me.btn_back.TabIndex = 1
        Me.btn_back.Text = "入力画面へ戻る"
        Me.btn_back.UseVisualStyleBackColor = False
        '
        'pic_rogo
        '
        Me.pic_rogo.BackgroundImage = My.Resources.Resources.head_rogo_a
        Me.pic_rogo.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.pic_rogo.Location = New System.Drawing.Point(730, 0)
        Me.pic_rogo.Name = "pic_rogo"
        Me.pic_rogo.Size = New System.Drawing.Size(241, 44)
        Me.pic_rogo.TabIndex = 2
        Me.pic_rogo.TabStop = False
        '
        'Label1
        '
        Me.Label1.Font = New System.Drawing.Font("MS UI Gothic", 15.75!, System.Drawing.FontStyle.Bold)
        Me.Label1.Location = New System.Drawing.Point(12, 67)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(400, 22)
        Me.Label1.TabIndex = 3
        Me.Label1.Text = "顧客情報登録確認"
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(20, 107)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(104, 12)
        Me.Label2.TabIndex = 4
        Me.Label2.Text = "顧客コード"
        '
        'lbl_customer_cd
        '
        Me.lbl_customer_cd.BackColor = System.Drawing.Color.White
        Me.lbl_customer_cd.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_customer_cd.Location = New System.Drawing.Point(130, 103)
        Me.lbl_customer_cd.Name = "lbl_customer_cd"
        Me.lbl_customer_cd.Size = New System.Drawing.Size(100, 19)
        Me.lbl_customer_cd.TabIndex = 5
        '
        'Label3
        '
        Me.Label3.Location = New System.Drawing.Point(20, 132)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(104, 12)
        Me.Label3.TabIndex = 6
        Me.Label3.Text = "認識番号"
        '
        'lbl_recognition
        '
        Me.lbl_recognition.BackColor = System.Drawing.Color.White
        Me.lbl_recognition.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_recognition.Location = New System.Drawing.Point(130, 128)
        Me.lbl_recognition.Name = "lbl_recognition"
        Me.lbl_recognition.Size = New System.Drawing.Size(200, 19)
        Me.lbl_recognition.TabIndex = 7
        '
        'Label4
        '
        Me.Label4.Location = New System.Drawing.Point(20, 157)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(104, 12)
        Me.Label4.TabIndex = 8
        Me.Label4.Text = "氏名"
        '
        'txt_name
        '
        Me.txt_name.Location = New System.Drawing.Point(130, 153)
        Me.txt_name.Name = "txt_name"
        Me.txt_name.ReadOnly = True
        Me.txt_name.Size = New System.Drawing.Size(250, 19)
        Me.txt_name.TabIndex = 9
        '
        'Label5
        '
        Me.Label5.Location = New System.Drawing.Point(20, 182)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(104, 12)
        Me.Label5.TabIndex = 10
        Me.Label5.Text = "フリガナ"
        '
        'txt_name_kana
        '
        Me.txt_name_kana.Location = New System.Drawing.Point(130, 178)
        Me.txt_name_kana.Name = "txt_name_kana"
        Me.txt_name_kana.ReadOnly = True
        Me.txt_name_kana.Size = New System.Drawing.Size(250, 19)
        Me.txt_name_kana.TabIndex = 11
        '
        'Label6
        '
        Me.Label6.Location = New System.Drawing.Point(20, 207)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(104, 12)
        Me.Label6.TabIndex = 12
        Me.Label6.Text = "郵便番号"
        '
        'lbl_zip
        '
        Me.lbl_zip.BackColor = System.Drawing.Color.White
        Me.lbl_zip.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_zip.Location = New System.Drawing.Point(130, 203)
        Me.lbl_zip.Name = "lbl_zip"
        Me.lbl_zip.Size = New System.Drawing.Size(100, 19)
        Me.lbl_zip.TabIndex = 13
        '
        'Label7
        '
        Me.Label7.Location = New System.Drawing.Point(20, 232)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(104, 12)
        Me.Label7.TabIndex = 14
        Me.Label7.Text = "住所"
        '
        'txt_address
        '
        Me.txt_address.Location = New System.Drawing.Point(130, 228)
        Me.txt_address.Name = "txt_address"
        Me.txt_address.ReadOnly = True
        Me.txt_address.Size = New System.Drawing.Size(330, 19)
        Me.txt_address.TabIndex = 15
        '
        'Label8
        '
        Me.Label8.Location = New System.Drawing.Point(20, 257)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(104, 12)
        Me.Label8.TabIndex = 16
        Me.Label8.Text = "マンション名など"
        '
        'txt_address2
        '
        Me.txt_address2.Location = New System.Drawing.Point(130, 253)
        Me.txt_address2.Name = "txt_address2"
        Me.txt_address2.ReadOnly = True
        Me.txt_address2.Size = New System.Drawing.Size(330, 19)
        Me.txt_address2.TabIndex = 17
        '
        'Label9
        '
        Me.Label9.Location = New System.Drawing.Point(20, 282)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(104, 12)
        Me.Label9.TabIndex = 18
        Me.Label9.Text = "電話番号"
        '
        'lbl_phone
        '
        Me.lbl_phone.BackColor = System.Drawing.Color.White
        Me.lbl_phone.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_phone.Location = New System.Drawing.Point(130, 278)
        Me.lbl_phone.Name = "lbl_phone"
        Me.lbl_phone.Size = New System.Drawing.Size(150, 19)
        Me.lbl_phone.TabIndex = 19
        '
        'Label10
        '
        Me.Label10.Location = New System.Drawing.Point(20, 307)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(104, 12)
        Me.Label10.TabIndex = 20
        Me.Label10.Text = "FAX"
        '
        'lbl_fax
        '
        Me.lbl_fax.BackColor = System.Drawing.Color.White
        Me.lbl_fax.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_fax.Location = New System.Drawing.Point(130, 303)
        Me.lbl_fax.Name = "lbl_fax"
        Me.lbl_fax.Size = New System.Drawing.Size(150, 19)
        Me.lbl_fax.TabIndex = 21
        '
        'Label11
        '
        Me.Label11.Location = New System.Drawing.Point(20, 332)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(104, 12)
        Me.Label11.TabIndex = 22
        Me.Label11.Text = "携帯電話"
        '
        'lbl_mobile
        '
        Me.lbl_mobile.BackColor = System.Drawing.Color.White
        Me.lbl_mobile.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_mobile.Location = New System.Drawing.Point(130, 328)
        Me.lbl_mobile.Name = "lbl_mobile"
        Me.lbl_mobile.Size = New System.Drawing.Size(150, 19)
        Me.lbl_mobile.TabIndex = 23
        '
        'Label12
        '
        Me.Label12.Location = New System.Drawing.Point(20, 357)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(104, 12)
        Me.Label12.TabIndex = 24
        Me.Label12.Text = "メール"
        '
        'lbl_mail
        '
        Me.lbl_mail.BackColor = System.Drawing.Color.White
        Me.lbl_mail.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_mail.Location = New System.Drawing.Point(130, 353)
        Me.lbl_mail.Name = "lbl_mail"
        Me.lbl_mail.Size = New System.Drawing.Size(250, 19)
        Me.lbl_mail.TabIndex = 25
        '
        'Label13
        '
        Me.Label13.Location = New System.Drawing.Point(20, 382)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(104, 12)
        Me.Label13.TabIndex = 26
        Me.Label13.Text = "生年月日"
        '
        'lbl_birthday
        '
        Me.lbl_birthday.BackColor = System.Drawing.Color.White
        Me.lbl_birthday.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_birthday.Location = New System.Drawing.Point(130, 378)
        Me.lbl_birthday.Name = "lbl_birthday"
        Me.lbl_birthday.Size = New System.Drawing.Size(120, 19)
        Me.lbl_birthday.TabIndex = 27
        '
        'Label14
        '
        Me.Label14.Location = New System.Drawing.Point(20, 407)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(104, 12)
        Me.Label14.TabIndex = 28
        Me.Label14.Text = "性別"
        '
        'lbl_sex
        '
        Me.lbl_sex.BackColor = System.Drawing.Color.White
        Me.lbl_sex.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_sex.Location = New System.Drawing.Point(130, 403)
        Me.lbl_sex.Name = "lbl_sex"
        Me.lbl_sex.Size = New System.Drawing.Size(60, 19)
        Me.lbl_sex.TabIndex = 29
        '
        'Label15
        '
        Me.Label15.Location = New System.Drawing.Point(20, 432)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(104, 12)
        Me.Label15.TabIndex = 30
        Me.Label15.Text = "個人/法人"
        '
        'lbl_kind
        '
        Me.lbl_kind.BackColor = System.Drawing.Color.White
        Me.lbl_kind.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_kind.Location = New System.Drawing.Point(130, 428)
        Me.lbl_kind.Name = "lbl_kind"
        Me.lbl_kind.Size = New System.Drawing.Size(80, 19)
        Me.lbl_kind.TabIndex = 31
        '
        'Label16
        '
        Me.Label16.Location = New System.Drawing.Point(20, 457)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(104, 12)
        Me.Label16.TabIndex = 32
        Me.Label16.Text = "ランク"
        '
        'lbl_rank
        '
        Me.lbl_rank.BackColor = System.Drawing.Color.White
        Me.lbl_rank.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_rank.Location = New System.Drawing.Point(130, 453)
        Me.lbl_rank.Name = "lbl_rank"
        Me.lbl_rank.Size = New System.Drawing.Size(120, 19)
        Me.lbl_rank.TabIndex = 33
        '
        'lbl_attribute
        '
        Me.lbl_attribute.Location = New System.Drawing.Point(20, 482)
        Me.lbl_attribute.Name = "lbl_attribute"
        Me.lbl_attribute.Size = New System.Drawing.Size(104, 12)
        Me.lbl_attribute.TabIndex = 34
        Me.lbl_attribute.Text = "属性"
        '
        'lbl_attribute_value
        '
        Me.lbl_attribute_value.BackColor = System.Drawing.Color.White
        Me.lbl_attribute_value.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_attribute_value.Location = New System.Drawing.Point(130, 478)
        Me.lbl_attribute_value.Name = "lbl_attribute_value"
        Me.lbl_attribute_value.Size = New System.Drawing.Size(120, 19)
        Me.lbl_attribute_value.TabIndex = 35
        '
        'lbl_attribute1
        '
        Me.lbl_attribute1.Location = New System.Drawing.Point(20, 507)
        Me.lbl_attribute1.Name = "lbl_attribute1"
        Me.lbl_attribute1.Size = New System.Drawing.Size(104, 12)
        Me.lbl_attribute1.TabIndex = 36
        Me.lbl_attribute1.Text = "属性1"
        '
        'lbl_attribute_value1
        '
        Me.lbl_attribute_value1.BackColor = System.Drawing.Color.White
        Me.lbl_attribute_value1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_attribute_value1.Location = New System.Drawing.Point(130, 503)
        Me.lbl_attribute_value1.Name = "lbl_attribute_value1"
        Me.lbl_attribute_value1.Size = New System.Drawing.Size(120, 19)
        Me.lbl_attribute_value1.TabIndex = 37
        '
        'lbl_attribute2
        '
        Me.lbl_attribute2.Location = New System.Drawing.Point(20, 532)
        Me.lbl_attribute2.Name = "lbl_attribute2"
        Me.lbl_attribute2.Size = New System.Drawing.Size(104, 12)
        Me.lbl_attribute2.TabIndex = 38
        Me.lbl_attribute2.Text = "属性2"
        '
        'lbl_attribute_value2
        '
        Me.lbl_attribute_value2.BackColor = System.Drawing.Color.White
        Me.lbl_attribute_value2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_attribute_value2.Location = New System.Drawing.Point(130, 528)
        Me.lbl_attribute_value2.Name = "lbl_attribute_value2"
        Me.lbl_attribute_value2.Size = New System.Drawing.Size(120, 19)
        Me.lbl_attribute_value2.TabIndex = 39
        '
        'Label17
        '
        Me.Label17.Location = New System.Drawing.Point(20, 557)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(104, 12)
        Me.Label17.TabIndex = 40
        Me.Label17.Text = "営業担当者"
        '
        'lbl_salesman
        '
        Me.lbl_salesman.BackColor = System.Drawing.Color.White
        Me.lbl_salesman.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_salesman.Location = New System.Drawing.Point(130, 553)
        Me.lbl_salesman.Name = "lbl_salesman"
        Me.lbl_salesman.Size = New System.Drawing.Size(150, 19)
        Me.lbl_salesman.TabIndex = 41
        '
        'lbl_salesman_cd
        '
        Me.lbl_salesman_cd.BackColor = System.Drawing.Color.White
        Me.lbl_salesman_cd.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_salesman_cd.Location = New System.Drawing.Point(286, 553)
        Me.lbl_salesman_cd.Name = "lbl_salesman_cd"
        Me.lbl_salesman_cd.Size = New System.Drawing.Size(50, 19)
        Me.lbl_salesman_cd.TabIndex = 42
        Me.lbl_salesman_cd.Visible = False
        '
        'Label18
        '
        Me.Label18.Location = New System.Drawing.Point(20, 582)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(104, 12)
        Me.Label18.TabIndex = 43
        Me.Label18.Text = "メモ"
        '
        'txt_memo
        '
        Me.txt_memo.Location = New System.Drawing.Point(130, 578)
        Me.txt_memo.Multiline = True
        Me.txt_memo.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txt_memo.Name = "txt_memo"
        Me.txt_memo.ReadOnly = True
        Me.txt_memo.Size = New System.Drawing.Size(330, 50)
        Me.txt_memo.TabIndex = 44
        '
        'Label19
        '
        Me.Label19.Location = New System.Drawing.Point(500, 107)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(104, 12)
        Me.Label19.TabIndex = 45
        Me.Label19.Text = "職業"
        '
        'lbl_job
        '
        Me.lbl_job.BackColor = System.Drawing.Color.White
        Me.lbl_job.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_job.Location = New System.Drawing.Point(610, 103)
        Me.lbl_job.Name = "lbl_job"
        Me.lbl_job.Size = New System.Drawing.Size(150, 19)
        Me.lbl_job.TabIndex = 46
        '
        'Label20
        '
        Me.Label20.Location = New System.Drawing.Point(500, 132)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(104, 12)
        Me.Label20.TabIndex = 47
        Me.Label20.Text = "会社名"
        '
        'lbl_corp_name
        '
        Me.lbl_corp_name.BackColor = System.Drawing.Color.White
        Me.lbl_corp_name.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_corp_name.Location = New System.Drawing.Point(610, 128)
        Me.lbl_corp_name.Name = "lbl_corp_name"
        Me.lbl_corp_name.Size = New System.Drawing.Size(250, 19)
        Me.lbl_corp_name.TabIndex = 48
        '
        'Label21
        '
        Me.Label21.Location = New System.Drawing.Point(500, 157)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(104, 12)
        Me.Label21.TabIndex = 49
        Me.Label21.Text = "部署"
        '
        'lbl_section
        '
        Me.lbl_section.BackColor = System.Drawing.Color.White
        Me.lbl_section.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_section.Location = New System.Drawing.Point(610, 153)
        Me.lbl_section.Name = "lbl_section"
        Me.lbl_section.Size = New System.Drawing.Size(200, 19)
        Me.lbl_section.TabIndex = 50
        '
        'Label22
        '
        Me.Label22.Location = New System.Drawing.Point(500, 182)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(104, 12)
        Me.Label22.TabIndex = 51
        Me.Label22.Text = "役職"
        '
        'lbl_post
        '
        Me.lbl_post.BackColor = System.Drawing.Color.White
        Me.lbl_post.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_post.Location = New System.Drawing.Point(610, 178)
        Me.lbl_post.Name = "lbl_post"
        Me.lbl_post.Size = New System.Drawing.Size(150, 19)
        Me.lbl_post.TabIndex = 52
        '
        'Label23
        '
        Me.Label23.Location = New System.Drawing.Point(500, 207)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(104, 12)
        Me.Label23.TabIndex = 53
        Me.Label23.Text = "勤務先郵便番号"
        '
        'lbl_job_zip
        '
        Me.lbl_job_zip.BackColor = System.Drawing.Color.White
        Me.lbl_job_zip.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_job_zip.Location = New System.Drawing.Point(610, 203)
        Me.lbl_job_zip.Name = "lbl_job_zip"
        Me.lbl_job_zip.Size = New System.Drawing.Size(100, 19)
        Me.lbl_job_zip.TabIndex = 54
        '
        'Label24
        '
        Me.Label24.Location = New System.Drawing.Point(500, 232)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(104, 12)
        Me.Label24.TabIndex = 55
        Me.Label24.Text = "勤務先住所"
        '
        'txt_job_address
        '
        Me.txt_job_address.Location = New System.Drawing.Point(610, 228)
        Me.txt_job_address.Name = "txt_job_address"
        Me.txt_job_address.ReadOnly = True
        Me.txt_job_address.Size = New System.Drawing.Size(330, 19)
        Me.txt_job_address.TabIndex = 56
        '
        'Label25
        '
        Me.Label25.Location = New System.Drawing.Point(500, 257)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(104, 12)
        Me.Label25.TabIndex = 57
        Me.Label25.Text = "ビル名など"
        '
        'txt_job_address2
        '
        Me.txt_job_address2.Location = New System.Drawing.Point(610, 253)
        Me.txt_job_address2.Name = "txt_job_address2"
        Me.txt_job_address2.ReadOnly = True
        Me.txt_job_address2.Size = New System.Drawing.Size(330, 19)
        Me.txt_job_address2.TabIndex = 58
        '
        'Label26
        '
        Me.Label26.Location = New System.Drawing.Point(500, 282)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(104, 12)
        Me.Label26.TabIndex = 59
        Me.Label26.Text = "勤務先電話番号"
        '
        'lbl_job_phone
        '
        Me.lbl_job_phone.BackColor = System.Drawing.Color.White
        Me.lbl_job_phone.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_job_phone.Location = New System.Drawing.Point(610, 278)
        Me.lbl_job_phone.Name = "lbl_job_phone"
        Me.lbl_job_phone.Size = New System.Drawing.Size(150, 19)
        Me.lbl_job_phone.TabIndex = 60
        '
        'Label27
        '
        Me.Label27.Location = New System.Drawing.Point(500, 307)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(104, 12)
        Me.Label27.TabIndex = 61
        Me.Label27.Text = "直通電話"
        '
        'lbl_job_direct
        '
        Me.lbl_job_direct.BackColor = System.Drawing.Color.White
        Me.lbl_job_direct.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_job_direct.Location = New System.Drawing.Point(610, 303)
        Me.lbl_job_direct.Name = "lbl_job_direct"
        Me.lbl_job_direct.Size = New System.Drawing.Size(150, 19)
        Me.lbl_job_direct.TabIndex = 62
        '
        'Label28
        '
        Me.Label28.Location = New System.Drawing.Point(500, 332)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(104, 12)
        Me.Label28.TabIndex = 63
        Me.Label28.Text = "勤務先FAX"
        '
        'lbl_job_fax
        '
        Me.lbl_job_fax.BackColor = System.Drawing.Color.White
        Me.lbl_job_fax.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_job_fax.Location = New System.Drawing.Point(610, 328)
        Me.lbl_job_fax.Name = "lbl_job_fax"
        Me.lbl_job_fax.Size = New System.Drawing.Size(150, 19)
        Me.lbl_job_fax.TabIndex = 64
        '
        'Label29
        '
        Me.Label29.Location = New System.Drawing.Point(500, 357)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(104, 12)
        Me.Label29.TabIndex = 65
        Me.Label29.Text = "勤務先メール"
        '
        'lbl_job_mail
        '
        Me.lbl_job_mail.BackColor = System.Drawing.Color.White
        Me.lbl_job_mail.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_job_mail.Location = New System.Drawing.Point(610, 353)
        Me.lbl_job_mail.Name = "lbl_job_mail"
        Me.lbl_job_mail.Size = New System.Drawing.Size(250, 19)
        Me.lbl_job_mail.TabIndex = 66
        '
        'Label30
        '
        Me.Label30.Location = New System.Drawing.Point(500, 382)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(104, 12)
        Me.Label30.TabIndex = 67
        Me.Label30.Text = "勤務先メモ"
        '
        'txt_job_memo
        '
        Me.txt_job_memo.Location = New System.Drawing.Point(610, 378)
        Me.txt_job_memo.Multiline = True
        Me.txt_job_memo.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txt_job_memo.Name = "txt_job_memo"
        Me.txt_job_memo.ReadOnly = True
        Me.txt_job_memo.Size = New System.Drawing.Size(330, 50)
        Me.txt_job_memo.TabIndex = 68
        '
        'Label31
        '
        Me.Label31.Location = New System.Drawing.Point(500, 424)
        Me.Label31.Name = "Label31"
        Me.Label31.Size = New System.Drawing.Size(440, 12)
        Me.Label31.TabIndex = 69
        Me.Label31.Text = "上記の内容で登録します。よろしければ「登録する」ボタンを押してください。"
        '
        'btn_regist
        '
        Me.btn_regist.BackColor = System.Drawing.Color.Gainsboro
        Me.btn_regist.Location = New System.Drawing.Point(610, 450)
        Me.btn_regist.Name = "btn_regist"
        Me.btn_regist.Size = New System.Drawing.Size(120, 32)
        Me.btn_regist.TabIndex = 70
        Me.btn_regist.Text = "登録する"
        Me.btn_regist.UseVisualStyleBackColor = False
        '
        'frm_customer_confirem
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(200, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(974, 724)
        Me.ControlBox = False
        Me.Controls.Add(Me.btn_regist)
        Me.Controls.Add(Me.Label31)
        Me.Controls.Add(Me.txt_job_memo)
        Me.Controls.Add(Me.Label30)
        Me.Controls.Add(Me.lbl_job_mail)
        Me.Controls.Add(Me.Label29)
        Me.Controls.Add(Me.lbl_job_fax)
        Me.Controls.Add(Me.Label28)
        Me.Controls.Add(Me.lbl_job_direct)
        Me.Controls.Add(Me.Label27)
        Me.Controls.Add(Me.lbl_job_phone)
        Me.Controls.Add(Me.Label26)
        Me.Controls.Add(Me.txt_job_address2)
        Me.Controls.Add(Me.Label25)
        Me.Controls.Add(Me.txt_job_address)
        Me.Controls.Add(Me.Label24)
        Me.Controls.Add(Me.lbl_job_zip)
        Me.Controls.Add(Me.Label23)
        Me.Controls.Add(Me.lbl_post)
        Me.Controls.Add(Me.Label22)
        Me.Controls.Add(Me.lbl_section)
        Me.Controls.Add(Me.Label21)
        Me.Controls.Add(Me.lbl_corp_name)
        Me.Controls.Add(Me.Label20)
        Me.Controls.Add(Me.lbl_job)
        Me.Controls.Add(Me.Label19)
        Me.Controls.Add(Me.txt_memo)
        Me.Controls.Add(Me.Label18)
        Me.Controls.Add(Me.lbl_salesman_cd)
        Me.Controls.Add(Me.lbl_salesman)
        Me.Controls.Add(Me.Label17)
        Me.Controls.Add(Me.lbl_attribute_value2)
        Me.Controls.Add(Me.lbl_attribute2)
        Me.Controls.Add(Me.lbl_attribute_value1)
        Me.Controls.Add(Me.lbl_attribute1)
        Me.Controls.Add(Me.lbl_attribute_value)
        Me.Controls.Add(Me.lbl_attribute)
        Me.Controls.Add(Me.lbl_rank)
        Me.Controls.Add(Me.Label16)
        Me.Controls.Add(Me.lbl_kind)
        Me.Controls.Add(Me.Label15)
        Me.Controls.Add(Me.lbl_sex)
        Me.Controls.Add(Me.Label14)
        Me.Controls.Add(Me.lbl_birthday)
        Me.Controls.Add(Me.Label13)
        Me.Controls.Add(Me.lbl_mail)
        Me.Controls.Add(Me.Label12)
        Me.Controls.Add(Me.lbl_mobile)
        Me.Controls.Add(Me.Label11)
        Me.Controls.Add(Me.lbl_fax)
        Me.Controls.Add(Me.Label10)
        Me.Controls.Add(Me.lbl_phone)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.txt_address2)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.txt_address)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.lbl_zip)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.txt_name_kana)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.txt_name)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.lbl_recognition)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.lbl_customer_cd)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.pic_rogo)
        Me.Controls.Add(Me.btn_back)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frm_customer_confirem"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        CType(Me.pic_rogo, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents btn_back As System.Windows.Forms.Button
    Friend WithEvents pic_rogo As System.Windows.Forms.PictureBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents lbl_customer_cd As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents lbl_recognition As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents txt_name As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents txt_name_kana As System.Windows.Forms.TextBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents lbl_zip As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents txt_address As System.Windows.Forms.TextBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents txt_address2 As System.Windows.Forms.TextBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents lbl_phone As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents lbl_fax As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents lbl_mobile As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents lbl_mail As System.Windows.Forms.Label
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents lbl_birthday As System.Windows.Forms.Label
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents lbl_sex As System.Windows.Forms.Label
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents lbl_kind As System.Windows.Forms.Label
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents lbl_rank As System.Windows.Forms.Label
    Friend WithEvents lbl_attribute As System.Windows.Forms.Label
    Friend WithEvents lbl_attribute_value As System.Windows.Forms.Label
    Friend WithEvents lbl_attribute1 As System.Windows.Forms.Label
    Friend WithEvents lbl_attribute_value1 As System.Windows.Forms.Label
    Friend WithEvents lbl_attribute2 As System.Windows.Forms.Label
    Friend WithEvents lbl_attribute_value2 As System.Windows.Forms.Label
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents lbl_salesman As System.Windows.Forms.Label
    Friend WithEvents lbl_salesman_cd As System.Windows.Forms.Label
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents txt_memo As System.Windows.Forms.TextBox
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents lbl_job As System.Windows.Forms.Label
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents lbl_corp_name As System.Windows.Forms.Label
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents lbl_section As System.Windows.Forms.Label
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents lbl_post As System.Windows.Forms.Label
    Friend WithEvents Label23 As System.Windows.Forms.Label
    Friend WithEvents lbl_job_zip As System.Windows.Forms.Label
    Friend WithEvents Label24 As System.Windows.Forms.Label
    Friend WithEvents txt_job_address As System.Windows.Forms.TextBox
    Friend WithEvents Label25 As System.Windows.Forms.Label
    Friend WithEvents txt_job_address2 As System.Windows.Forms.TextBox
    Friend WithEvents Label26 As System.Windows.Forms.Label
    Friend WithEvents lbl_job_phone As System.Windows.Forms.Label
    Friend WithEvents Label27 As System.Windows.Forms.Label
    Friend WithEvents lbl_job_direct As System.Windows.Forms.Label
    Friend WithEvents Label28 As System.Windows.Forms.Label
    Friend WithEvents lbl_job_fax As System.Windows.Forms.Label
    Friend WithEvents Label29 As System.Windows.Forms.Label
    Friend WithEvents lbl_job_mail As System.Windows.Forms.Label
    Friend WithEvents Label30 As System.Windows.Forms.Label
    Friend WithEvents txt_job_memo As System.Windows.Forms.TextBox
    Friend WithEvents Label31 As System.Windows.Forms.Label
    Friend WithEvents btn_regist As System.Windows.Forms.Button
End Class
