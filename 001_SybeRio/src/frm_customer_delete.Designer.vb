<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frm_customer_delete
    Inherits System.Windows.Forms.Form

    'フォームがコンポーネントの一覧をクリーンアップするために dispose をオーバーライドします。
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Windows フォーム デザイナーで必要です。
    Private components As System.ComponentModel.IContainer

    'メモ: 以下のプロシージャは Windows フォーム デザイナーで必要です。
    'Windows フォーム デザイナーを使用して変更できます。  
    'コード エディタを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.Label1 = New System.Windows.Forms.Label
        Me.btn_cancel = New System.Windows.Forms.Button
        Me.btn_delete = New System.Windows.Forms.Button
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.grp_customer = New System.Windows.Forms.GroupBox
        Me.lbl_salesman = New System.Windows.Forms.Label
        Me.Label6 = New System.Windows.Forms.Label
        Me.txt_memo = New System.Windows.Forms.TextBox
        Me.txt_address2 = New System.Windows.Forms.TextBox
        Me.txt_address = New System.Windows.Forms.TextBox
        Me.txt_name_kana = New System.Windows.Forms.TextBox
        Me.txt_name = New System.Windows.Forms.TextBox
        Me.lbl_attribute_value = New System.Windows.Forms.Label
        Me.lbl_rank = New System.Windows.Forms.Label
        Me.lbl_attribute = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.lbl_kind = New System.Windows.Forms.Label
        Me.lbl_sex = New System.Windows.Forms.Label
        Me.lbl_recognition = New System.Windows.Forms.Label
        Me.lbl_customer_cd = New System.Windows.Forms.Label
        Me.lbl_11 = New System.Windows.Forms.Label
        Me.lbl_mail = New System.Windows.Forms.Label
        Me.lbl_birthday = New System.Windows.Forms.Label
        Me.lbl_fax = New System.Windows.Forms.Label
        Me.lbl_mobile = New System.Windows.Forms.Label
        Me.lbl_14 = New System.Windows.Forms.Label
        Me.lbl_13 = New System.Windows.Forms.Label
        Me.lbl_9 = New System.Windows.Forms.Label
        Me.lbl_10 = New System.Windows.Forms.Label
        Me.Label58 = New System.Windows.Forms.Label
        Me.lbl_phone = New System.Windows.Forms.Label
        Me.lbl_zip = New System.Windows.Forms.Label
        Me.lbl_12 = New System.Windows.Forms.Label
        Me.lbl_8 = New System.Windows.Forms.Label
        Me.lbl_7 = New System.Windows.Forms.Label
        Me.lbl_6 = New System.Windows.Forms.Label
        Me.lbl_4 = New System.Windows.Forms.Label
        Me.lbl_3 = New System.Windows.Forms.Label
        Me.lbl_2 = New System.Windows.Forms.Label
        Me.lbl_1 = New System.Windows.Forms.Label
        Me.lbl_5 = New System.Windows.Forms.Label
        Me.grp_office = New System.Windows.Forms.GroupBox
        Me.txt_job_memo = New System.Windows.Forms.TextBox
        Me.txt_job_address2 = New System.Windows.Forms.TextBox
        Me.lbl_job_mail = New System.Windows.Forms.Label
        Me.txt_job_address = New System.Windows.Forms.TextBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.lbl_post = New System.Windows.Forms.Label
        Me.lbl_section = New System.Windows.Forms.Label
        Me.lbl_corp_name = New System.Windows.Forms.Label
        Me.lbl_job = New System.Windows.Forms.Label
        Me.Label69 = New System.Windows.Forms.Label
        Me.lbl_job_fax = New System.Windows.Forms.Label
        Me.Label71 = New System.Windows.Forms.Label
        Me.Label72 = New System.Windows.Forms.Label
        Me.Label73 = New System.Windows.Forms.Label
        Me.Label74 = New System.Windows.Forms.Label
        Me.lbl_job_direct = New System.Windows.Forms.Label
        Me.Label76 = New System.Windows.Forms.Label
        Me.Label77 = New System.Windows.Forms.Label
        Me.Label78 = New System.Windows.Forms.Label
        Me.lbl_job_phone = New System.Windows.Forms.Label
        Me.Label80 = New System.Windows.Forms.Label
        Me.lbl_job_zip = New System.Windows.Forms.Label
        Me.Label82 = New System.Windows.Forms.Label
        Me.pic_rogo = New System.Windows.Forms.PictureBox
        Me.lbl_attribute_value2 = New System.Windows.Forms.Label
        Me.lbl_attribute2 = New System.Windows.Forms.Label
        Me.lbl_attribute_value1 = New System.Windows.Forms.Label
        Me.lbl_attribute1 = New System.Windows.Forms.Label
        Me.GroupBox1.SuspendLayout()
        Me.grp_customer.SuspendLayout()
        Me.grp_office.SuspendLayout()
        CType(Me.pic_rogo, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.ForeColor = System.Drawing.Color.Red
        Me.Label1.Location = New System.Drawing.Point(30, 37)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(304, 16)
        Me.Label1.TabIndex = 97
        Me.Label1.Text = "下記の顧客を削除します。よろしいですか？"
        '
        'btn_cancel
        '
        Me.btn_cancel.BackColor = System.Drawing.Color.Gainsboro
        Me.btn_cancel.Location = New System.Drawing.Point(517, 644)
        Me.btn_cancel.Name = "btn_cancel"
        Me.btn_cancel.Size = New System.Drawing.Size(184, 40)
        Me.btn_cancel.TabIndex = 98
        Me.btn_cancel.Text = "キャンセル"
        Me.btn_cancel.UseVisualStyleBackColor = False
        '
        'btn_delete
        '
        Me.btn_delete.BackColor = System.Drawing.Color.Gainsboro
        Me.btn_delete.Location = New System.Drawing.Point(271, 644)
        Me.btn_delete.Name = "btn_delete"
        Me.btn_delete.Size = New System.Drawing.Size(184, 40)
        Me.btn_delete.TabIndex = 99
        Me.btn_delete.Text = "削除する"
        Me.btn_delete.UseVisualStyleBackColor = False
        '
        'GroupBox1
        '
        Me.GroupBox1.BackColor = System.Drawing.Color.White
        Me.GroupBox1.Controls.Add(Me.grp_customer)
        Me.GroupBox1.Controls.Add(Me.grp_office)
        Me.GroupBox1.Location = New System.Drawing.Point(32, 56)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(915, 582)
        Me.GroupBox1.TabIndex = 128
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "顧客情報"
        '
        'grp_customer
        '
        Me.grp_customer.BackColor = System.Drawing.Color.FromArgb(130, 195, 240)
        Me.grp_customer.Controls.Add(Me.lbl_attribute_value2)
        Me.grp_customer.Controls.Add(Me.lbl_attribute2)
        Me.grp_customer.Controls.Add(Me.lbl_attribute_value1)
        Me.grp_customer.Controls.Add(Me.lbl_attribute1)
        Me.grp_customer.Controls.Add(Me.lbl_salesman)
        Me.grp_customer.Controls.Add(Me.Label6)
        Me.grp_customer.Controls.Add(Me.txt_memo)
        Me.grp_customer.Controls.Add(Me.txt_address2)
        Me.grp_customer.Controls.Add(Me.txt_address)
        Me.grp_customer.Controls.Add(Me.txt_name_kana)
        Me.grp_customer.Controls.Add(Me.txt_name)
        Me.grp_customer.Controls.Add(Me.lbl_attribute_value)
        Me.grp_customer.Controls.Add(Me.lbl_rank)
        Me.grp_customer.Controls.Add(Me.lbl_attribute)
        Me.grp_customer.Controls.Add(Me.Label4)
        Me.grp_customer.Controls.Add(Me.lbl_kind)
        Me.grp_customer.Controls.Add(Me.lbl_sex)
        Me.grp_customer.Controls.Add(Me.lbl_recognition)
        Me.grp_customer.Controls.Add(Me.lbl_customer_cd)
        Me.grp_customer.Controls.Add(Me.lbl_11)
        Me.grp_customer.Controls.Add(Me.lbl_mail)
        Me.grp_customer.Controls.Add(Me.lbl_birthday)
        Me.grp_customer.Controls.Add(Me.lbl_fax)
        Me.grp_customer.Controls.Add(Me.lbl_mobile)
        Me.grp_customer.Controls.Add(Me.lbl_14)
        Me.grp_customer.Controls.Add(Me.lbl_13)
        Me.grp_customer.Controls.Add(Me.lbl_9)
        Me.grp_customer.Controls.Add(Me.lbl_10)
        Me.grp_customer.Controls.Add(Me.Label58)
        Me.grp_customer.Controls.Add(Me.lbl_phone)
        Me.grp_customer.Controls.Add(Me.lbl_zip)
        Me.grp_customer.Controls.Add(Me.lbl_12)
        Me.grp_customer.Controls.Add(Me.lbl_8)
        Me.grp_customer.Controls.Add(Me.lbl_7)
        Me.grp_customer.Controls.Add(Me.lbl_6)
        Me.grp_customer.Controls.Add(Me.lbl_4)
        Me.grp_customer.Controls.Add(Me.lbl_3)
        Me.grp_customer.Controls.Add(Me.lbl_2)
        Me.grp_customer.Controls.Add(Me.lbl_1)
        Me.grp_customer.Controls.Add(Me.lbl_5)
        Me.grp_customer.Location = New System.Drawing.Point(10, 13)
        Me.grp_customer.Name = "grp_customer"
        Me.grp_customer.Size = New System.Drawing.Size(899, 290)
        Me.grp_customer.TabIndex = 125
        Me.grp_customer.TabStop = False
        Me.grp_customer.Text = "顧客基本情報"
        '
        'lbl_salesman
        '
        Me.lbl_salesman.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_salesman.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lbl_salesman.Location = New System.Drawing.Point(666, 176)
        Me.lbl_salesman.Name = "lbl_salesman"
        Me.lbl_salesman.Size = New System.Drawing.Size(226, 23)
        Me.lbl_salesman.TabIndex = 257
        Me.lbl_salesman.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label6
        '
        Me.Label6.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label6.Location = New System.Drawing.Point(573, 176)
        Me.Label6.Name = "Label6"
        Me.Label6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label6.Size = New System.Drawing.Size(93, 23)
        Me.Label6.TabIndex = 256
        Me.Label6.Text = "担当者"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txt_memo
        '
        Me.txt_memo.BackColor = System.Drawing.Color.FromArgb(130, 195, 240)
        Me.txt_memo.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt_memo.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txt_memo.Location = New System.Drawing.Point(101, 222)
        Me.txt_memo.Multiline = True
        Me.txt_memo.Name = "txt_memo"
        Me.txt_memo.ReadOnly = True
        Me.txt_memo.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txt_memo.Size = New System.Drawing.Size(791, 63)
        Me.txt_memo.TabIndex = 130
        '
        'txt_address2
        '
        Me.txt_address2.BackColor = System.Drawing.Color.FromArgb(130, 195, 240)
        Me.txt_address2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt_address2.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txt_address2.Location = New System.Drawing.Point(101, 107)
        Me.txt_address2.Multiline = True
        Me.txt_address2.Name = "txt_address2"
        Me.txt_address2.ReadOnly = True
        Me.txt_address2.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txt_address2.Size = New System.Drawing.Size(791, 23)
        Me.txt_address2.TabIndex = 134
        '
        'txt_address
        '
        Me.txt_address.BackColor = System.Drawing.Color.FromArgb(130, 195, 240)
        Me.txt_address.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt_address.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txt_address.Location = New System.Drawing.Point(101, 84)
        Me.txt_address.Multiline = True
        Me.txt_address.Name = "txt_address"
        Me.txt_address.ReadOnly = True
        Me.txt_address.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txt_address.Size = New System.Drawing.Size(791, 23)
        Me.txt_address.TabIndex = 133
        '
        'txt_name_kana
        '
        Me.txt_name_kana.BackColor = System.Drawing.Color.FromArgb(130, 195, 240)
        Me.txt_name_kana.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt_name_kana.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txt_name_kana.Location = New System.Drawing.Point(526, 38)
        Me.txt_name_kana.Multiline = True
        Me.txt_name_kana.Name = "txt_name_kana"
        Me.txt_name_kana.ReadOnly = True
        Me.txt_name_kana.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txt_name_kana.Size = New System.Drawing.Size(366, 23)
        Me.txt_name_kana.TabIndex = 132
        '
        'txt_name
        '
        Me.txt_name.BackColor = System.Drawing.Color.FromArgb(130, 195, 240)
        Me.txt_name.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt_name.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txt_name.Location = New System.Drawing.Point(101, 38)
        Me.txt_name.Multiline = True
        Me.txt_name.Name = "txt_name"
        Me.txt_name.ReadOnly = True
        Me.txt_name.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txt_name.Size = New System.Drawing.Size(321, 23)
        Me.txt_name.TabIndex = 131
        '
        'lbl_attribute_value
        '
        Me.lbl_attribute_value.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_attribute_value.Location = New System.Drawing.Point(733, 199)
        Me.lbl_attribute_value.Name = "lbl_attribute_value"
        Me.lbl_attribute_value.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbl_attribute_value.Size = New System.Drawing.Size(118, 23)
        Me.lbl_attribute_value.TabIndex = 255
        Me.lbl_attribute_value.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_rank
        '
        Me.lbl_rank.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_rank.Location = New System.Drawing.Point(101, 199)
        Me.lbl_rank.Name = "lbl_rank"
        Me.lbl_rank.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbl_rank.Size = New System.Drawing.Size(154, 23)
        Me.lbl_rank.TabIndex = 254
        Me.lbl_rank.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_attribute
        '
        Me.lbl_attribute.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_attribute.Location = New System.Drawing.Point(615, 199)
        Me.lbl_attribute.Name = "lbl_attribute"
        Me.lbl_attribute.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbl_attribute.Size = New System.Drawing.Size(118, 23)
        Me.lbl_attribute.TabIndex = 253
        Me.lbl_attribute.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label4
        '
        Me.Label4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label4.Location = New System.Drawing.Point(6, 199)
        Me.Label4.Name = "Label4"
        Me.Label4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label4.Size = New System.Drawing.Size(95, 23)
        Me.Label4.TabIndex = 252
        Me.Label4.Text = "ランク"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_kind
        '
        Me.lbl_kind.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_kind.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lbl_kind.Location = New System.Drawing.Point(497, 176)
        Me.lbl_kind.Name = "lbl_kind"
        Me.lbl_kind.Size = New System.Drawing.Size(76, 23)
        Me.lbl_kind.TabIndex = 185
        Me.lbl_kind.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_sex
        '
        Me.lbl_sex.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_sex.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lbl_sex.Location = New System.Drawing.Point(363, 176)
        Me.lbl_sex.Name = "lbl_sex"
        Me.lbl_sex.Size = New System.Drawing.Size(41, 23)
        Me.lbl_sex.TabIndex = 184
        Me.lbl_sex.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_recognition
        '
        Me.lbl_recognition.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_recognition.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lbl_recognition.Location = New System.Drawing.Point(526, 15)
        Me.lbl_recognition.Name = "lbl_recognition"
        Me.lbl_recognition.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbl_recognition.Size = New System.Drawing.Size(366, 23)
        Me.lbl_recognition.TabIndex = 179
        Me.lbl_recognition.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_customer_cd
        '
        Me.lbl_customer_cd.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_customer_cd.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lbl_customer_cd.Location = New System.Drawing.Point(101, 15)
        Me.lbl_customer_cd.Name = "lbl_customer_cd"
        Me.lbl_customer_cd.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbl_customer_cd.Size = New System.Drawing.Size(321, 23)
        Me.lbl_customer_cd.TabIndex = 178
        Me.lbl_customer_cd.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_11
        '
        Me.lbl_11.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_11.Location = New System.Drawing.Point(6, 153)
        Me.lbl_11.Name = "lbl_11"
        Me.lbl_11.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbl_11.Size = New System.Drawing.Size(95, 23)
        Me.lbl_11.TabIndex = 177
        Me.lbl_11.Text = "メールアドレス"
        Me.lbl_11.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_mail
        '
        Me.lbl_mail.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_mail.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lbl_mail.Location = New System.Drawing.Point(101, 153)
        Me.lbl_mail.Name = "lbl_mail"
        Me.lbl_mail.Size = New System.Drawing.Size(472, 23)
        Me.lbl_mail.TabIndex = 173
        Me.lbl_mail.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_birthday
        '
        Me.lbl_birthday.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_birthday.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lbl_birthday.Location = New System.Drawing.Point(101, 176)
        Me.lbl_birthday.Name = "lbl_birthday"
        Me.lbl_birthday.Size = New System.Drawing.Size(218, 23)
        Me.lbl_birthday.TabIndex = 170
        Me.lbl_birthday.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_fax
        '
        Me.lbl_fax.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_fax.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lbl_fax.Location = New System.Drawing.Point(623, 130)
        Me.lbl_fax.Name = "lbl_fax"
        Me.lbl_fax.Size = New System.Drawing.Size(176, 23)
        Me.lbl_fax.TabIndex = 164
        Me.lbl_fax.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_mobile
        '
        Me.lbl_mobile.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_mobile.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lbl_mobile.Location = New System.Drawing.Point(364, 130)
        Me.lbl_mobile.Name = "lbl_mobile"
        Me.lbl_mobile.Size = New System.Drawing.Size(176, 23)
        Me.lbl_mobile.TabIndex = 162
        Me.lbl_mobile.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_14
        '
        Me.lbl_14.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_14.Location = New System.Drawing.Point(404, 176)
        Me.lbl_14.Name = "lbl_14"
        Me.lbl_14.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbl_14.Size = New System.Drawing.Size(93, 23)
        Me.lbl_14.TabIndex = 157
        Me.lbl_14.Text = "個人法人種別"
        Me.lbl_14.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_13
        '
        Me.lbl_13.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_13.Location = New System.Drawing.Point(319, 176)
        Me.lbl_13.Name = "lbl_13"
        Me.lbl_13.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbl_13.Size = New System.Drawing.Size(44, 23)
        Me.lbl_13.TabIndex = 155
        Me.lbl_13.Text = "性別"
        Me.lbl_13.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_9
        '
        Me.lbl_9.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_9.Location = New System.Drawing.Point(277, 130)
        Me.lbl_9.Name = "lbl_9"
        Me.lbl_9.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbl_9.Size = New System.Drawing.Size(87, 23)
        Me.lbl_9.TabIndex = 150
        Me.lbl_9.Text = "電話番号2"
        Me.lbl_9.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_10
        '
        Me.lbl_10.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_10.Location = New System.Drawing.Point(540, 130)
        Me.lbl_10.Name = "lbl_10"
        Me.lbl_10.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbl_10.Size = New System.Drawing.Size(83, 23)
        Me.lbl_10.TabIndex = 147
        Me.lbl_10.Text = "FAX"
        Me.lbl_10.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label58
        '
        Me.Label58.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label58.Location = New System.Drawing.Point(6, 222)
        Me.Label58.Name = "Label58"
        Me.Label58.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label58.Size = New System.Drawing.Size(95, 63)
        Me.Label58.TabIndex = 175
        Me.Label58.Text = "メモ"
        Me.Label58.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_phone
        '
        Me.lbl_phone.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_phone.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lbl_phone.Location = New System.Drawing.Point(101, 130)
        Me.lbl_phone.Name = "lbl_phone"
        Me.lbl_phone.Size = New System.Drawing.Size(176, 23)
        Me.lbl_phone.TabIndex = 160
        Me.lbl_phone.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_zip
        '
        Me.lbl_zip.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_zip.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lbl_zip.Location = New System.Drawing.Point(101, 61)
        Me.lbl_zip.Name = "lbl_zip"
        Me.lbl_zip.Size = New System.Drawing.Size(128, 23)
        Me.lbl_zip.TabIndex = 159
        Me.lbl_zip.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_12
        '
        Me.lbl_12.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_12.Location = New System.Drawing.Point(6, 176)
        Me.lbl_12.Name = "lbl_12"
        Me.lbl_12.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbl_12.Size = New System.Drawing.Size(95, 23)
        Me.lbl_12.TabIndex = 153
        Me.lbl_12.Text = "生年月日"
        Me.lbl_12.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_8
        '
        Me.lbl_8.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_8.Location = New System.Drawing.Point(6, 130)
        Me.lbl_8.Name = "lbl_8"
        Me.lbl_8.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbl_8.Size = New System.Drawing.Size(95, 23)
        Me.lbl_8.TabIndex = 145
        Me.lbl_8.Text = "電話番号1"
        Me.lbl_8.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_7
        '
        Me.lbl_7.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_7.Location = New System.Drawing.Point(6, 107)
        Me.lbl_7.Name = "lbl_7"
        Me.lbl_7.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbl_7.Size = New System.Drawing.Size(95, 23)
        Me.lbl_7.TabIndex = 143
        Me.lbl_7.Text = "(マンション名など)"
        Me.lbl_7.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_6
        '
        Me.lbl_6.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_6.Location = New System.Drawing.Point(6, 84)
        Me.lbl_6.Name = "lbl_6"
        Me.lbl_6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbl_6.Size = New System.Drawing.Size(95, 23)
        Me.lbl_6.TabIndex = 142
        Me.lbl_6.Text = "お客様住所"
        Me.lbl_6.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_4
        '
        Me.lbl_4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_4.Location = New System.Drawing.Point(422, 38)
        Me.lbl_4.Name = "lbl_4"
        Me.lbl_4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbl_4.Size = New System.Drawing.Size(104, 23)
        Me.lbl_4.TabIndex = 138
        Me.lbl_4.Text = "カナ"
        Me.lbl_4.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_3
        '
        Me.lbl_3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_3.Location = New System.Drawing.Point(6, 38)
        Me.lbl_3.Name = "lbl_3"
        Me.lbl_3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbl_3.Size = New System.Drawing.Size(95, 23)
        Me.lbl_3.TabIndex = 135
        Me.lbl_3.Text = "氏名"
        Me.lbl_3.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_2
        '
        Me.lbl_2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_2.Location = New System.Drawing.Point(422, 15)
        Me.lbl_2.Name = "lbl_2"
        Me.lbl_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbl_2.Size = New System.Drawing.Size(104, 23)
        Me.lbl_2.TabIndex = 134
        Me.lbl_2.Text = "顧客認識番号"
        Me.lbl_2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_1
        '
        Me.lbl_1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_1.Location = New System.Drawing.Point(6, 15)
        Me.lbl_1.Name = "lbl_1"
        Me.lbl_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbl_1.Size = New System.Drawing.Size(95, 23)
        Me.lbl_1.TabIndex = 132
        Me.lbl_1.Text = "顧客コード"
        Me.lbl_1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_5
        '
        Me.lbl_5.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_5.Location = New System.Drawing.Point(6, 61)
        Me.lbl_5.Name = "lbl_5"
        Me.lbl_5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbl_5.Size = New System.Drawing.Size(95, 23)
        Me.lbl_5.TabIndex = 140
        Me.lbl_5.Text = "郵便番号"
        Me.lbl_5.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'grp_office
        '
        Me.grp_office.BackColor = System.Drawing.Color.FromArgb(130, 195, 240)
        Me.grp_office.Controls.Add(Me.txt_job_memo)
        Me.grp_office.Controls.Add(Me.txt_job_address2)
        Me.grp_office.Controls.Add(Me.lbl_job_mail)
        Me.grp_office.Controls.Add(Me.txt_job_address)
        Me.grp_office.Controls.Add(Me.Label2)
        Me.grp_office.Controls.Add(Me.Label3)
        Me.grp_office.Controls.Add(Me.lbl_post)
        Me.grp_office.Controls.Add(Me.lbl_section)
        Me.grp_office.Controls.Add(Me.lbl_corp_name)
        Me.grp_office.Controls.Add(Me.lbl_job)
        Me.grp_office.Controls.Add(Me.Label69)
        Me.grp_office.Controls.Add(Me.lbl_job_fax)
        Me.grp_office.Controls.Add(Me.Label71)
        Me.grp_office.Controls.Add(Me.Label72)
        Me.grp_office.Controls.Add(Me.Label73)
        Me.grp_office.Controls.Add(Me.Label74)
        Me.grp_office.Controls.Add(Me.lbl_job_direct)
        Me.grp_office.Controls.Add(Me.Label76)
        Me.grp_office.Controls.Add(Me.Label77)
        Me.grp_office.Controls.Add(Me.Label78)
        Me.grp_office.Controls.Add(Me.lbl_job_phone)
        Me.grp_office.Controls.Add(Me.Label80)
        Me.grp_office.Controls.Add(Me.lbl_job_zip)
        Me.grp_office.Controls.Add(Me.Label82)
        Me.grp_office.Location = New System.Drawing.Point(10, 305)
        Me.grp_office.Name = "grp_office"
        Me.grp_office.Size = New System.Drawing.Size(899, 266)
        Me.grp_office.TabIndex = 121
        Me.grp_office.TabStop = False
        Me.grp_office.Text = "勤務先"
        '
        'txt_job_memo
        '
        Me.txt_job_memo.BackColor = System.Drawing.Color.FromArgb(130, 195, 240)
        Me.txt_job_memo.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt_job_memo.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txt_job_memo.Location = New System.Drawing.Point(101, 201)
        Me.txt_job_memo.Multiline = True
        Me.txt_job_memo.Name = "txt_job_memo"
        Me.txt_job_memo.ReadOnly = True
        Me.txt_job_memo.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txt_job_memo.Size = New System.Drawing.Size(791, 63)
        Me.txt_job_memo.TabIndex = 131
        '
        'txt_job_address2
        '
        Me.txt_job_address2.BackColor = System.Drawing.Color.FromArgb(130, 195, 240)
        Me.txt_job_address2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt_job_address2.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txt_job_address2.Location = New System.Drawing.Point(101, 132)
        Me.txt_job_address2.Multiline = True
        Me.txt_job_address2.Name = "txt_job_address2"
        Me.txt_job_address2.ReadOnly = True
        Me.txt_job_address2.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txt_job_address2.Size = New System.Drawing.Size(791, 23)
        Me.txt_job_address2.TabIndex = 181
        '
        'lbl_job_mail
        '
        Me.lbl_job_mail.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_job_mail.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lbl_job_mail.Location = New System.Drawing.Point(101, 178)
        Me.lbl_job_mail.Name = "lbl_job_mail"
        Me.lbl_job_mail.Size = New System.Drawing.Size(472, 23)
        Me.lbl_job_mail.TabIndex = 174
        Me.lbl_job_mail.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txt_job_address
        '
        Me.txt_job_address.BackColor = System.Drawing.Color.FromArgb(130, 195, 240)
        Me.txt_job_address.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt_job_address.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txt_job_address.Location = New System.Drawing.Point(101, 109)
        Me.txt_job_address.Multiline = True
        Me.txt_job_address.Name = "txt_job_address"
        Me.txt_job_address.ReadOnly = True
        Me.txt_job_address.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txt_job_address.Size = New System.Drawing.Size(791, 23)
        Me.txt_job_address.TabIndex = 180
        '
        'Label2
        '
        Me.Label2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label2.Location = New System.Drawing.Point(6, 178)
        Me.Label2.Name = "Label2"
        Me.Label2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label2.Size = New System.Drawing.Size(95, 23)
        Me.Label2.TabIndex = 178
        Me.Label2.Text = "メールアドレス"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label3
        '
        Me.Label3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label3.Location = New System.Drawing.Point(6, 201)
        Me.Label3.Name = "Label3"
        Me.Label3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label3.Size = New System.Drawing.Size(95, 63)
        Me.Label3.TabIndex = 176
        Me.Label3.Text = "メモ"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_post
        '
        Me.lbl_post.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_post.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lbl_post.Location = New System.Drawing.Point(539, 63)
        Me.lbl_post.Name = "lbl_post"
        Me.lbl_post.Size = New System.Drawing.Size(353, 23)
        Me.lbl_post.TabIndex = 163
        Me.lbl_post.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_section
        '
        Me.lbl_section.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_section.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lbl_section.Location = New System.Drawing.Point(101, 63)
        Me.lbl_section.Name = "lbl_section"
        Me.lbl_section.Size = New System.Drawing.Size(356, 23)
        Me.lbl_section.TabIndex = 162
        Me.lbl_section.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_corp_name
        '
        Me.lbl_corp_name.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_corp_name.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lbl_corp_name.Location = New System.Drawing.Point(101, 40)
        Me.lbl_corp_name.Name = "lbl_corp_name"
        Me.lbl_corp_name.Size = New System.Drawing.Size(791, 23)
        Me.lbl_corp_name.TabIndex = 161
        Me.lbl_corp_name.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_job
        '
        Me.lbl_job.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_job.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lbl_job.Location = New System.Drawing.Point(101, 17)
        Me.lbl_job.Name = "lbl_job"
        Me.lbl_job.Size = New System.Drawing.Size(168, 23)
        Me.lbl_job.TabIndex = 160
        Me.lbl_job.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label69
        '
        Me.Label69.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label69.Location = New System.Drawing.Point(6, 132)
        Me.Label69.Name = "Label69"
        Me.Label69.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label69.Size = New System.Drawing.Size(95, 23)
        Me.Label69.TabIndex = 144
        Me.Label69.Text = "(ビル名など)"
        Me.Label69.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_job_fax
        '
        Me.lbl_job_fax.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_job_fax.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lbl_job_fax.Location = New System.Drawing.Point(623, 155)
        Me.lbl_job_fax.Name = "lbl_job_fax"
        Me.lbl_job_fax.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbl_job_fax.Size = New System.Drawing.Size(176, 23)
        Me.lbl_job_fax.TabIndex = 117
        Me.lbl_job_fax.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label71
        '
        Me.Label71.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label71.Location = New System.Drawing.Point(457, 63)
        Me.Label71.Name = "Label71"
        Me.Label71.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label71.Size = New System.Drawing.Size(82, 23)
        Me.Label71.TabIndex = 90
        Me.Label71.Text = "役職"
        Me.Label71.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label72
        '
        Me.Label72.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label72.Location = New System.Drawing.Point(540, 155)
        Me.Label72.Name = "Label72"
        Me.Label72.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label72.Size = New System.Drawing.Size(83, 23)
        Me.Label72.TabIndex = 103
        Me.Label72.Text = "FAX"
        Me.Label72.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label73
        '
        Me.Label73.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label73.Location = New System.Drawing.Point(6, 63)
        Me.Label73.Name = "Label73"
        Me.Label73.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label73.Size = New System.Drawing.Size(95, 23)
        Me.Label73.TabIndex = 89
        Me.Label73.Text = "部門名"
        Me.Label73.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label74
        '
        Me.Label74.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label74.Location = New System.Drawing.Point(6, 40)
        Me.Label74.Name = "Label74"
        Me.Label74.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label74.Size = New System.Drawing.Size(95, 23)
        Me.Label74.TabIndex = 88
        Me.Label74.Text = "会社名"
        Me.Label74.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_job_direct
        '
        Me.lbl_job_direct.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_job_direct.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lbl_job_direct.Location = New System.Drawing.Point(364, 155)
        Me.lbl_job_direct.Name = "lbl_job_direct"
        Me.lbl_job_direct.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbl_job_direct.Size = New System.Drawing.Size(176, 23)
        Me.lbl_job_direct.TabIndex = 112
        Me.lbl_job_direct.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label76
        '
        Me.Label76.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label76.Location = New System.Drawing.Point(6, 17)
        Me.Label76.Name = "Label76"
        Me.Label76.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label76.Size = New System.Drawing.Size(95, 23)
        Me.Label76.TabIndex = 87
        Me.Label76.Text = "職業種別"
        Me.Label76.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label77
        '
        Me.Label77.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label77.Location = New System.Drawing.Point(277, 155)
        Me.Label77.Name = "Label77"
        Me.Label77.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label77.Size = New System.Drawing.Size(87, 23)
        Me.Label77.TabIndex = 102
        Me.Label77.Text = "（直通）"
        Me.Label77.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label78
        '
        Me.Label78.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label78.Location = New System.Drawing.Point(6, 86)
        Me.Label78.Name = "Label78"
        Me.Label78.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label78.Size = New System.Drawing.Size(95, 23)
        Me.Label78.TabIndex = 97
        Me.Label78.Text = "郵便番号"
        Me.Label78.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_job_phone
        '
        Me.lbl_job_phone.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_job_phone.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lbl_job_phone.Location = New System.Drawing.Point(101, 155)
        Me.lbl_job_phone.Name = "lbl_job_phone"
        Me.lbl_job_phone.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbl_job_phone.Size = New System.Drawing.Size(176, 23)
        Me.lbl_job_phone.TabIndex = 109
        Me.lbl_job_phone.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label80
        '
        Me.Label80.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label80.Location = New System.Drawing.Point(6, 109)
        Me.Label80.Name = "Label80"
        Me.Label80.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label80.Size = New System.Drawing.Size(95, 23)
        Me.Label80.TabIndex = 99
        Me.Label80.Text = "会社住所"
        Me.Label80.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_job_zip
        '
        Me.lbl_job_zip.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_job_zip.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lbl_job_zip.Location = New System.Drawing.Point(101, 86)
        Me.lbl_job_zip.Name = "lbl_job_zip"
        Me.lbl_job_zip.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbl_job_zip.Size = New System.Drawing.Size(112, 23)
        Me.lbl_job_zip.TabIndex = 107
        Me.lbl_job_zip.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label82
        '
        Me.Label82.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label82.Location = New System.Drawing.Point(6, 155)
        Me.Label82.Name = "Label82"
        Me.Label82.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label82.Size = New System.Drawing.Size(95, 23)
        Me.Label82.TabIndex = 101
        Me.Label82.Text = "電話番号"
        Me.Label82.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'pic_rogo
        '
        Me.pic_rogo.BackgroundImage = My.Resources.Resources.head_rogo_a
        Me.pic_rogo.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.pic_rogo.Location = New System.Drawing.Point(730, 0)
        Me.pic_rogo.Name = "pic_rogo"
        Me.pic_rogo.Size = New System.Drawing.Size(241, 44)
        Me.pic_rogo.TabIndex = 129
        Me.pic_rogo.TabStop = False
        '
        'lbl_attribute_value2
        '
        Me.lbl_attribute_value2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_attribute_value2.Location = New System.Drawing.Point(553, 199)
        Me.lbl_attribute_value2.Name = "lbl_attribute_value2"
        Me.lbl_attribute_value2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbl_attribute_value2.Size = New System.Drawing.Size(62, 23)
        Me.lbl_attribute_value2.TabIndex = 262
        Me.lbl_attribute_value2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_attribute2
        '
        Me.lbl_attribute2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_attribute2.Location = New System.Drawing.Point(435, 199)
        Me.lbl_attribute2.Name = "lbl_attribute2"
        Me.lbl_attribute2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbl_attribute2.Size = New System.Drawing.Size(118, 23)
        Me.lbl_attribute2.TabIndex = 261
        Me.lbl_attribute2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_attribute_value1
        '
        Me.lbl_attribute_value1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_attribute_value1.Location = New System.Drawing.Point(373, 199)
        Me.lbl_attribute_value1.Name = "lbl_attribute_value1"
        Me.lbl_attribute_value1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbl_attribute_value1.Size = New System.Drawing.Size(62, 23)
        Me.lbl_attribute_value1.TabIndex = 260
        Me.lbl_attribute_value1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_attribute1
        '
        Me.lbl_attribute1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_attribute1.Location = New System.Drawing.Point(255, 199)
        Me.lbl_attribute1.Name = "lbl_attribute1"
        Me.lbl_attribute1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbl_attribute1.Size = New System.Drawing.Size(118, 23)
        Me.lbl_attribute1.TabIndex = 259
        Me.lbl_attribute1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'frm_customer_delete
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 12)
        Me.BackColor = System.Drawing.Color.FromArgb(200, 240, 255)
        Me.ClientSize = New System.Drawing.Size(977, 695)
        Me.ControlBox = False
        Me.Controls.Add(Me.pic_rogo)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.btn_delete)
        Me.Controls.Add(Me.btn_cancel)
        Me.Controls.Add(Me.Label1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frm_customer_delete"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.GroupBox1.ResumeLayout(False)
        Me.grp_customer.ResumeLayout(False)
        Me.grp_customer.PerformLayout()
        Me.grp_office.ResumeLayout(False)
        Me.grp_office.PerformLayout()
        CType(Me.pic_rogo, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents btn_delete As System.Windows.Forms.Button
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents grp_customer As System.Windows.Forms.GroupBox
    Friend WithEvents lbl_kind As System.Windows.Forms.Label
    Friend WithEvents lbl_sex As System.Windows.Forms.Label
    Friend WithEvents lbl_recognition As System.Windows.Forms.Label
    Friend WithEvents lbl_customer_cd As System.Windows.Forms.Label
    Friend WithEvents lbl_11 As System.Windows.Forms.Label
    Friend WithEvents lbl_mail As System.Windows.Forms.Label
    Friend WithEvents lbl_birthday As System.Windows.Forms.Label
    Friend WithEvents lbl_fax As System.Windows.Forms.Label
    Friend WithEvents lbl_mobile As System.Windows.Forms.Label
    Friend WithEvents lbl_14 As System.Windows.Forms.Label
    Friend WithEvents lbl_13 As System.Windows.Forms.Label
    Friend WithEvents lbl_9 As System.Windows.Forms.Label
    Friend WithEvents lbl_10 As System.Windows.Forms.Label
    Friend WithEvents Label58 As System.Windows.Forms.Label
    Friend WithEvents lbl_phone As System.Windows.Forms.Label
    Friend WithEvents lbl_zip As System.Windows.Forms.Label
    Friend WithEvents lbl_12 As System.Windows.Forms.Label
    Friend WithEvents lbl_8 As System.Windows.Forms.Label
    Friend WithEvents lbl_7 As System.Windows.Forms.Label
    Friend WithEvents lbl_6 As System.Windows.Forms.Label
    Friend WithEvents lbl_4 As System.Windows.Forms.Label
    Friend WithEvents lbl_3 As System.Windows.Forms.Label
    Friend WithEvents lbl_2 As System.Windows.Forms.Label
    Friend WithEvents lbl_1 As System.Windows.Forms.Label
    Friend WithEvents lbl_5 As System.Windows.Forms.Label
    Friend WithEvents grp_office As System.Windows.Forms.GroupBox
    Friend WithEvents lbl_job_mail As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents lbl_post As System.Windows.Forms.Label
    Friend WithEvents lbl_section As System.Windows.Forms.Label
    Friend WithEvents lbl_corp_name As System.Windows.Forms.Label
    Friend WithEvents lbl_job As System.Windows.Forms.Label
    Friend WithEvents Label69 As System.Windows.Forms.Label
    Friend WithEvents lbl_job_fax As System.Windows.Forms.Label
    Friend WithEvents Label71 As System.Windows.Forms.Label
    Friend WithEvents Label72 As System.Windows.Forms.Label
    Friend WithEvents Label73 As System.Windows.Forms.Label
    Friend WithEvents Label74 As System.Windows.Forms.Label
    Friend WithEvents lbl_job_direct As System.Windows.Forms.Label
    Friend WithEvents Label76 As System.Windows.Forms.Label
    Friend WithEvents Label77 As System.Windows.Forms.Label
    Friend WithEvents Label78 As System.Windows.Forms.Label
    Friend WithEvents lbl_job_phone As System.Windows.Forms.Label
    Friend WithEvents Label80 As System.Windows.Forms.Label
    Friend WithEvents lbl_job_zip As System.Windows.Forms.Label
    Friend WithEvents Label82 As System.Windows.Forms.Label
    Friend WithEvents pic_rogo As System.Windows.Forms.PictureBox
    Friend WithEvents lbl_attribute_value As System.Windows.Forms.Label
    Friend WithEvents lbl_rank As System.Windows.Forms.Label
    Friend WithEvents lbl_attribute As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents txt_name As System.Windows.Forms.TextBox
    Friend WithEvents txt_name_kana As System.Windows.Forms.TextBox
    Friend WithEvents txt_address2 As System.Windows.Forms.TextBox
    Friend WithEvents txt_address As System.Windows.Forms.TextBox
    Friend WithEvents txt_memo As System.Windows.Forms.TextBox
    Friend WithEvents txt_job_address2 As System.Windows.Forms.TextBox
    Friend WithEvents txt_job_address As System.Windows.Forms.TextBox
    Friend WithEvents txt_job_memo As System.Windows.Forms.TextBox
    Friend WithEvents lbl_salesman As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents lbl_attribute_value2 As System.Windows.Forms.Label
    Friend WithEvents lbl_attribute2 As System.Windows.Forms.Label
    Friend WithEvents lbl_attribute_value1 As System.Windows.Forms.Label
    Friend WithEvents lbl_attribute1 As System.Windows.Forms.Label
    Friend WithEvents btn_cancel As System.Windows.Forms.Button
End Class
