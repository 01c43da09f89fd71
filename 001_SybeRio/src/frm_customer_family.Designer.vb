<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frm_customer_family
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
        Me.Label1 = New System.Windows.Forms.Label
        Me.txt_name = New System.Windows.Forms.TextBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.txt_name_kana = New System.Windows.Forms.TextBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.cmb_relation = New System.Windows.Forms.ComboBox
        Me.Label4 = New System.Windows.Forms.Label
        Me.cmb_sex = New System.Windows.Forms.ComboBox
        Me.Label5 = New System.Windows.Forms.Label
        Me.cmb_birthday_year = New System.Windows.Forms.ComboBox
        Me.Label6 = New System.Windows.Forms.Label
        Me.cmb_birthday_month = New System.Windows.Forms.ComboBox
        Me.Label7 = New System.Windows.Forms.Label
        Me.cmb_birthday_day = New System.Windows.Forms.ComboBox
        Me.Label8 = New System.Windows.Forms.Label
        Me.Label9 = New System.Windows.Forms.Label
        Me.cmb_generation = New System.Windows.Forms.ComboBox
        Me.Label10 = New System.Windows.Forms.Label
        Me.cmb_input_year = New System.Windows.Forms.ComboBox
        Me.Label11 = New System.Windows.Forms.Label
        Me.cmb_input_month = New System.Windows.Forms.ComboBox
        Me.Label12 = New System.Windows.Forms.Label
        Me.cmb_input_day = New System.Windows.Forms.ComboBox
        Me.Label13 = New System.Windows.Forms.Label
        Me.Label14 = New System.Windows.Forms.Label
        Me.cmb_living = New System.Windows.Forms.ComboBox
        Me.Label15 = New System.Windows.Forms.Label
        Me.txt_family_memo = New System.Windows.Forms.TextBox
        Me.grp_job = New System.Windows.Forms.GroupBox
        Me.Label16 = New System.Windows.Forms.Label
        Me.cmb_job = New System.Windows.Forms.ComboBox
        Me.Label17 = New System.Windows.Forms.Label
        Me.txt_corp_name = New System.Windows.Forms.TextBox
        Me.Label18 = New System.Windows.Forms.Label
        Me.txt_section = New System.Windows.Forms.TextBox
        Me.Label19 = New System.Windows.Forms.Label
        Me.txt_post = New System.Windows.Forms.TextBox
        Me.Label20 = New System.Windows.Forms.Label
        Me.txt_job_zip_top = New System.Windows.Forms.TextBox
        Me.Label21 = New System.Windows.Forms.Label
        Me.txt_job_zip_bottom = New System.Windows.Forms.TextBox
        Me.btn_job_zip_search = New System.Windows.Forms.Button
        Me.Label22 = New System.Windows.Forms.Label
        Me.txt_job_address = New System.Windows.Forms.TextBox
        Me.Label23 = New System.Windows.Forms.Label
        Me.txt_job_address2 = New System.Windows.Forms.TextBox
        Me.Label24 = New System.Windows.Forms.Label
        Me.txt_job_phone_top = New System.Windows.Forms.TextBox
        Me.Label25 = New System.Windows.Forms.Label
        Me.txt_job_phone_middle = New System.Windows.Forms.TextBox
        Me.Label26 = New System.Windows.Forms.Label
        Me.txt_job_phone_bottom = New System.Windows.Forms.TextBox
        Me.Label27 = New System.Windows.Forms.Label
        Me.txt_job_direct_top = New System.Windows.Forms.TextBox
        Me.Label28 = New System.Windows.Forms.Label
        Me.txt_job_direct_middle = New System.Windows.Forms.TextBox
        Me.Label29 = New System.Windows.Forms.Label
        Me.txt_job_direct_bottom = New System.Windows.Forms.TextBox
        Me.Label30 = New System.Windows.Forms.Label
        Me.txt_job_fax_top = New System.Windows.Forms.TextBox
        Me.Label31 = New System.Windows.Forms.Label
        Me.txt_job_fax_middle = New System.Windows.Forms.TextBox
        Me.Label32 = New System.Windows.Forms.Label
        Me.txt_job_fax_bottom = New System.Windows.Forms.TextBox
        Me.Label33 = New System.Windows.Forms.Label
        Me.txt_job_mail_top = New System.Windows.Forms.TextBox
        Me.Label34 = New System.Windows.Forms.Label
        Me.txt_job_mail_bottom = New System.Windows.Forms.TextBox
        Me.Label35 = New System.Windows.Forms.Label
        Me.txt_job_memo = New System.Windows.Forms.TextBox
        Me.btn_regist = New System.Windows.Forms.Button
        Me.btn_cancel = New System.Windows.Forms.Button
        Me.grp_job.SuspendLayout()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(20, 16)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(104, 12)
        Me.Label1.TabIndex = 1
        Me.Label1.Text = "氏名"
        '
        'txt_name
        '
        Me.txt_name.Location = New System.Drawing.Point(130, 12)
        Me.txt_name.Name = "txt_name"
        Me.txt_name.Size = New System.Drawing.Size(200, 19)
        Me.txt_name.TabIndex = 2
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(380, 16)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(104, 12)
        Me.Label2.TabIndex = 3
        Me.Label2.Text = "フリガナ"
        '
        'txt_name_kana
        '
        Me.txt_name_kana.Location = New System.Drawing.Point(490, 12)
        Me.txt_name_kana.Name = "txt_name_kana"
        Me.txt_name_kana.Size = New System.Drawing.Size(200, 19)
        Me.txt_name_kana.TabIndex = 4
        '
        'Label3
        '
        Me.Label3.Location = New System.Drawing.Point(20, 42)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(104, 12)
        Me.Label3.TabIndex = 5
        Me.Label3.Text = "続柄"
        '
        'cmb_relation
        '
        Me.cmb_relation.Location = New System.Drawing.Point(130, 38)
        Me.cmb_relation.Name = "cmb_relation"
        Me.cmb_relation.Size = New System.Drawing.Size(120, 20)
        Me.cmb_relation.TabIndex = 6
        '
        'Label4
        '
        Me.Label4.Location = New System.Drawing.Point(380, 42)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(104, 12)
        Me.Label4.TabIndex = 7
        Me.Label4.Text = "性別"
        '
        'cmb_sex
        '
        Me.cmb_sex.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmb_sex.Items.AddRange(New Object() {"", "男", "女"})
        Me.cmb_sex.Location = New System.Drawing.Point(490, 38)
        Me.cmb_sex.Name = "cmb_sex"
        Me.cmb_sex.Size = New System.Drawing.Size(60, 20)
        Me.cmb_sex.TabIndex = 8
        '
        'Label5
        '
        Me.Label5.Location = New System.Drawing.Point(20, 68)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(104, 12)
        Me.Label5.TabIndex = 9
        Me.Label5.Text = "生年月日"
        '
        'cmb_birthday_year
        '
        Me.cmb_birthday_year.Location = New System.Drawing.Point(130, 64)
        Me.cmb_birthday_year.Name = "cmb_birthday_year"
        Me.cmb_birthday_year.Size = New System.Drawing.Size(60, 20)
        Me.cmb_birthday_year.TabIndex = 10
        '
        'Label6
        '
        Me.Label6.Location = New System.Drawing.Point(196, 68)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(12, 12)
        Me.Label6.TabIndex = 11
        Me.Label6.Text = "年"
        '
        'cmb_birthday_month
        '
        Me.cmb_birthday_month.Items.AddRange(New Object() {"01", "02", "03", "04", "05", "06", "07", "08", "09", "10", "11", "12"})
        Me.cmb_birthday_month.Location = New System.Drawing.Point(210, 64)
        Me.cmb_birthday_month.Name = "cmb_birthday_month"
        Me.cmb_birthday_month.Size = New System.Drawing.Size(45, 20)
        Me.cmb_birthday_month.TabIndex = 12
        '
        'Label7
        '
        Me.Label7.Location = New System.Drawing.Point(261, 68)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(12, 12)
        Me.Label7.TabIndex = 13
        Me.Label7.Text = "月"
        '
        'cmb_birthday_day
        '
        Me.cmb_birthday_day.Items.AddRange(New Object() {"01", "02", "03", "04", "05", "06", "07", "08", "09", "10", "11", "12", "13", "14", "15", "16", "17", "18", "19", "20", "21", "22", "23", "24", "25", "26", "27", "28", "29", "30", "31"})
        Me.cmb_birthday_day.Location = New System.Drawing.Point(275, 64)
        Me.cmb_birthday_day.Name = "cmb_birthday_day"
        Me.cmb_birthday_day.Size = New System.Drawing.Size(45, 20)
        Me.cmb_birthday_day.TabIndex = 14
        '
        'Label8
        '
        Me.Label8.Location = New System.Drawing.Point(326, 68)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(12, 12)
        Me.Label8.TabIndex = 15
        Me.Label8.Text = "日"
        '
        'Label9
        '
        Me.Label9.Location = New System.Drawing.Point(380, 68)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(104, 12)
        Me.Label9.TabIndex = 16
        Me.Label9.Text = "世代"
        '
        'cmb_generation
        '
        Me.cmb_generation.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmb_generation.Location = New System.Drawing.Point(490, 64)
        Me.cmb_generation.Name = "cmb_generation"
        Me.cmb_generation.Size = New System.Drawing.Size(100, 20)
        Me.cmb_generation.TabIndex = 17
        '
        'Label10
        '
        Me.Label10.Location = New System.Drawing.Point(20, 94)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(104, 12)
        Me.Label10.TabIndex = 18
        Me.Label10.Text = "入力日"
        '
        'cmb_input_year
        '
        Me.cmb_input_year.Location = New System.Drawing.Point(130, 90)
        Me.cmb_input_year.Name = "cmb_input_year"
        Me.cmb_input_year.Size = New System.Drawing.Size(60, 20)
        Me.cmb_input_year.TabIndex = 19
        '
        'Label11
        '
        Me.Label11.Location = New System.Drawing.Point(196, 94)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(12, 12)
        Me.Label11.TabIndex = 20
        Me.Label11.Text = "年"
        '
        'cmb_input_month
        '
        Me.cmb_input_month.Items.AddRange(New Object() {"01", "02", "03", "04", "05", "06", "07", "08", "09", "10", "11", "12"})
        Me.cmb_input_month.Location = New System.Drawing.Point(210, 90)
        Me.cmb_input_month.Name = "cmb_input_month"
        Me.cmb_input_month.Size = New System.Drawing.Size(45, 20)
        Me.cmb_input_month.TabIndex = 21
        '
        'Label12
        '
        Me.Label12.Location = New System.Drawing.Point(261, 94)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(12, 12)
        Me.Label12.TabIndex = 22
        Me.Label12.Text = "月"
        '
        'cmb_input_day
        '
        Me.cmb_input_day.Items.AddRange(New Object() {"01", "02", "03", "04", "05", "06", "07", "08", "09", "10", "11", "12", "13", "14", "15", "16", "17", "18", "19", "20", "21", "22", "23", "24", "25", "26", "27", "28", "29", "30", "31"})
        Me.cmb_input_day.Location = New System.Drawing.Point(275, 90)
        Me.cmb_input_day.Name = "cmb_input_day"
        Me.cmb_input_day.Size = New System.Drawing.Size(45, 20)
        Me.cmb_input_day.TabIndex = 23
        '
        'Label13
        '
        Me.Label13.Location = New System.Drawing.Point(326, 94)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(12, 12)
        Me.Label13.TabIndex = 24
        Me.Label13.Text = "日"
        '
        'Label14
        '
        Me.Label14.Location = New System.Drawing.Point(380, 94)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(104, 12)
        Me.Label14.TabIndex = 25
        Me.Label14.Text = "同居"
        '
        'cmb_living
        '
        Me.cmb_living.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmb_living.Items.AddRange(New Object() {"", "無", "有"})
        Me.cmb_living.Location = New System.Drawing.Point(490, 90)
        Me.cmb_living.Name = "cmb_living"
        Me.cmb_living.Size = New System.Drawing.Size(100, 20)
        Me.cmb_living.TabIndex = 26
        '
        'Label15
        '
        Me.Label15.Location = New System.Drawing.Point(20, 120)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(104, 12)
        Me.Label15.TabIndex = 27
        Me.Label15.Text = "メモ"
        '
        'txt_family_memo
        '
        Me.txt_family_memo.Location = New System.Drawing.Point(130, 116)
        Me.txt_family_memo.Multiline = True
        Me.txt_family_memo.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txt_family_memo.Name = "txt_family_memo"
        Me.txt_family_memo.Size = New System.Drawing.Size(570, 40)
        Me.txt_family_memo.TabIndex = 28
        '
        'grp_job
        '
        Me.grp_job.Controls.Add(Me.txt_job_memo)
        Me.grp_job.Controls.Add(Me.Label35)
        Me.grp_job.Controls.Add(Me.txt_job_mail_bottom)
        Me.grp_job.Controls.Add(Me.Label34)
        Me.grp_job.Controls.Add(Me.txt_job_mail_top)
        Me.grp_job.Controls.Add(Me.Label33)
        Me.grp_job.Controls.Add(Me.txt_job_fax_bottom)
        Me.grp_job.Controls.Add(Me.Label32)
        Me.grp_job.Controls.Add(Me.txt_job_fax_middle)
        Me.grp_job.Controls.Add(Me.Label31)
        Me.grp_job.Controls.Add(Me.txt_job_fax_top)
        Me.grp_job.Controls.Add(Me.Label30)
        Me.grp_job.Controls.Add(Me.txt_job_direct_bottom)
        Me.grp_job.Controls.Add(Me.Label29)
        Me.grp_job.Controls.Add(Me.txt_job_direct_middle)
        Me.grp_job.Controls.Add(Me.Label28)
        Me.grp_job.Controls.Add(Me.txt_job_direct_top)
        Me.grp_job.Controls.Add(Me.Label27)
        Me.grp_job.Controls.Add(Me.txt_job_phone_bottom)
        Me.grp_job.Controls.Add(Me.Label26)
        Me.grp_job.Controls.Add(Me.txt_job_phone_middle)
        Me.grp_job.Controls.Add(Me.Label25)
        Me.grp_job.Controls.Add(Me.txt_job_phone_top)
        Me.grp_job.Controls.Add(Me.Label24)
        Me.grp_job.Controls.Add(Me.txt_job_address2)
        Me.grp_job.Controls.Add(Me.Label23)
        Me.grp_job.Controls.Add(Me.txt_job_address)
        Me.grp_job.Controls.Add(Me.Label22)
        Me.grp_job.Controls.Add(Me.btn_job_zip_search)
        Me.grp_job.Controls.Add(Me.txt_job_zip_bottom)
        Me.grp_job.Controls.Add(Me.Label21)
        Me.grp_job.Controls.Add(Me.txt_job_zip_top)
        Me.grp_job.Controls.Add(Me.Label20)
        Me.grp_job.Controls.Add(Me.txt_post)
        Me.grp_job.Controls.Add(Me.Label19)
        Me.grp_job.Controls.Add(Me.txt_section)
        Me.grp_job.Controls.Add(Me.Label18)
        Me.grp_job.Controls.Add(Me.txt_corp_name)
        Me.grp_job.Controls.Add(Me.Label17)
        Me.grp_job.Controls.Add(Me.cmb_job)
        Me.grp_job.Controls.Add(Me.Label16)
        Me.grp_job.Location = New System.Drawing.Point(12, 166)
        Me.grp_job.Name = "grp_job"
        Me.grp_job.Size = New System.Drawing.Size(736, 250)
        Me.grp_job.TabIndex = 29
        Me.grp_job.TabStop = False
        Me.grp_job.Text = "勤務先情報"
        '
        'Label16
        '
        Me.Label16.Location = New System.Drawing.Point(8, 22)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(104, 12)
        Me.Label16.TabIndex = 30
        Me.Label16.Text = "職業"
        '
        'cmb_job
        '
        Me.cmb_job.Location = New System.Drawing.Point(118, 18)
        Me.cmb_job.Name = "cmb_job"
        Me.cmb_job.Size = New System.Drawing.Size(150, 20)
        Me.cmb_job.TabIndex = 31
        '
        'Label17
        '
        Me.Label17.Location = New System.Drawing.Point(370, 22)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(104, 12)
        Me.Label17.TabIndex = 32
        Me.Label17.Text = "会社名"
        '
        'txt_corp_name
        '
        Me.txt_corp_name.Location = New System.Drawing.Point(480, 18)
        Me.txt_corp_name.Name = "txt_corp_name"
        Me.txt_corp_name.Size = New System.Drawing.Size(200, 19)
        Me.txt_corp_name.TabIndex = 33
        '
        'Label18
        '
        Me.Label18.Location = New System.Drawing.Point(8, 48)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(104, 12)
        Me.Label18.TabIndex = 34
        Me.Label18.Text = "部署"
        '
        'txt_section
        '
        Me.txt_section.Location = New System.Drawing.Point(118, 44)
        Me.txt_section.Name = "txt_section"
        Me.txt_section.Size = New System.Drawing.Size(150, 19)
        Me.txt_section.TabIndex = 35
        '
        'Label19
        '
        Me.Label19.Location = New System.Drawing.Point(370, 48)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(104, 12)
        Me.Label19.TabIndex = 36
        Me.Label19.Text = "役職"
        '
        'txt_post
        '
        Me.txt_post.Location = New System.Drawing.Point(480, 44)
        Me.txt_post.Name = "txt_post"
        Me.txt_post.Size = New System.Drawing.Size(150, 19)
        Me.txt_post.TabIndex = 37
        '
        'Label20
        '
        Me.Label20.Location = New System.Drawing.Point(8, 74)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(104, 12)
        Me.Label20.TabIndex = 38
        Me.Label20.Text = "郵便番号"
        '
        'txt_job_zip_top
        '
        Me.txt_job_zip_top.Location = New System.Drawing.Point(118, 70)
        Me.txt_job_zip_top.MaxLength = 3
        Me.txt_job_zip_top.Name = "txt_job_zip_top"
        Me.txt_job_zip_top.Size = New System.Drawing.Size(35, 19)
        Me.txt_job_zip_top.TabIndex = 39
        '
        'Label21
        '
        Me.Label21.Location = New System.Drawing.Point(159, 74)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(12, 12)
        Me.Label21.TabIndex = 40
        Me.Label21.Text = "-"
        '
        'txt_job_zip_bottom
        '
        Me.txt_job_zip_bottom.Location = New System.Drawing.Point(173, 70)
        Me.txt_job_zip_bottom.MaxLength = 4
        Me.txt_job_zip_bottom.Name = "txt_job_zip_bottom"
        Me.txt_job_zip_bottom.Size = New System.Drawing.Size(45, 19)
        Me.txt_job_zip_bottom.TabIndex = 41
        '
        'btn_job_zip_search
        '
        Me.btn_job_zip_search.BackColor = System.Drawing.Color.Gainsboro
        Me.btn_job_zip_search.Location = New System.Drawing.Point(224, 70)
        Me.btn_job_zip_search.Name = "btn_job_zip_search"
        Me.btn_job_zip_search.Size = New System.Drawing.Size(80, 22)
        Me.btn_job_zip_search.TabIndex = 42
        Me.btn_job_zip_search.Text = "住所検索"
        Me.btn_job_zip_search.UseVisualStyleBackColor = False
        '
        'Label22
        '
        Me.Label22.Location = New System.Drawing.Point(8, 100)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(104, 12)
        Me.Label22.TabIndex = 43
        Me.Label22.Text = "住所"
        '
        'txt_job_address
        '
        Me.txt_job_address.Location = New System.Drawing.Point(118, 96)
        Me.txt_job_address.Name = "txt_job_address"
        Me.txt_job_address.Size = New System.Drawing.Size(560, 19)
        Me.txt_job_address.TabIndex = 44
        '
        'Label23
        '
        Me.Label23.Location = New System.Drawing.Point(8, 126)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(104, 12)
        Me.Label23.TabIndex = 45
        Me.Label23.Text = "ビル名など"
        '
        'txt_job_address2
        '
        Me.txt_job_address2.Location = New System.Drawing.Point(118, 122)
        Me.txt_job_address2.Name = "txt_job_address2"
        Me.txt_job_address2.Size = New System.Drawing.Size(560, 19)
        Me.txt_job_address2.TabIndex = 46
        '
        'Label24
        '
        Me.Label24.Location = New System.Drawing.Point(8, 152)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(104, 12)
        Me.Label24.TabIndex = 47
        Me.Label24.Text = "電話番号"
        '
        'txt_job_phone_top
        '
        Me.txt_job_phone_top.Location = New System.Drawing.Point(118, 148)
        Me.txt_job_phone_top.Name = "txt_job_phone_top"
        Me.txt_job_phone_top.Size = New System.Drawing.Size(45, 19)
        Me.txt_job_phone_top.TabIndex = 48
        '
        'Label25
        '
        Me.Label25.Location = New System.Drawing.Point(169, 152)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(12, 12)
        Me.Label25.TabIndex = 49
        Me.Label25.Text = "-"
        '
        'txt_job_phone_middle
        '
        Me.txt_job_phone_middle.Location = New System.Drawing.Point(183, 148)
        Me.txt_job_phone_middle.Name = "txt_job_phone_middle"
        Me.txt_job_phone_middle.Size = New System.Drawing.Size(45, 19)
        Me.txt_job_phone_middle.TabIndex = 50
        '
        'Label26
        '
        Me.Label26.Location = New System.Drawing.Point(234, 152)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(12, 12)
        Me.Label26.TabIndex = 51
        Me.Label26.Text = "-"
        '
        'txt_job_phone_bottom
        '
        Me.txt_job_phone_bottom.Location = New System.Drawing.Point(248, 148)
        Me.txt_job_phone_bottom.Name = "txt_job_phone_bottom"
        Me.txt_job_phone_bottom.Size = New System.Drawing.Size(45, 19)
        Me.txt_job_phone_bottom.TabIndex = 52
        '
        'Label27
        '
        Me.Label27.Location = New System.Drawing.Point(370, 152)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(104, 12)
        Me.Label27.TabIndex = 53
        Me.Label27.Text = "直通電話"
        '
        'txt_job_direct_top
        '
        Me.txt_job_direct_top.Location = New System.Drawing.Point(480, 148)
        Me.txt_job_direct_top.Name = "txt_job_direct_top"
        Me.txt_job_direct_top.Size = New System.Drawing.Size(45, 19)
        Me.txt_job_direct_top.TabIndex = 54
        '
        'Label28
        '
        Me.Label28.Location = New System.Drawing.Point(531, 152)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(12, 12)
        Me.Label28.TabIndex = 55
        Me.Label28.Text = "-"
        '
        'txt_job_direct_middle
        '
        Me.txt_job_direct_middle.Location = New System.Drawing.Point(545, 148)
        Me.txt_job_direct_middle.Name = "txt_job_direct_middle"
        Me.txt_job_direct_middle.Size = New System.Drawing.Size(45, 19)
        Me.txt_job_direct_middle.TabIndex = 56
        '
        'Label29
        '
        Me.Label29.Location = New System.Drawing.Point(596, 152)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(12, 12)
        Me.Label29.TabIndex = 57
        Me.Label29.Text = "-"
        '
        'txt_job_direct_bottom
        '
        Me.txt_job_direct_bottom.Location = New System.Drawing.Point(610, 148)
        Me.txt_job_direct_bottom.Name = "txt_job_direct_bottom"
        Me.txt_job_direct_bottom.Size = New System.Drawing.Size(45, 19)
        Me.txt_job_direct_bottom.TabIndex = 58
        '
        'Label30
        '
        Me.Label30.Location = New System.Drawing.Point(8, 178)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(104, 12)
        Me.Label30.TabIndex = 59
        Me.Label30.Text = "FAX"
        '
        'txt_job_fax_top
        '
        Me.txt_job_fax_top.Location = New System.Drawing.Point(118, 174)
        Me.txt_job_fax_top.Name = "txt_job_fax_top"
        Me.txt_job_fax_top.Size = New System.Drawing.Size(45, 19)
        Me.txt_job_fax_top.TabIndex = 60
        '
        'Label31
        '
        Me.Label31.Location = New System.Drawing.Point(169, 178)
        Me.Label31.Name = "Label31"
        Me.Label31.Size = New System.Drawing.Size(12, 12)
        Me.Label31.TabIndex = 61
        Me.Label31.Text = "-"
        '
        'txt_job_fax_middle
        '
        Me.txt_job_fax_middle.Location = New System.Drawing.Point(183, 174)
        Me.txt_job_fax_middle.Name = "txt_job_fax_middle"
        Me.txt_job_fax_middle.Size = New System.Drawing.Size(45, 19)
        Me.txt_job_fax_middle.TabIndex = 62
        '
        'Label32
        '
        Me.Label32.Location = New System.Drawing.Point(234, 178)
        Me.Label32.Name = "Label32"
        Me.Label32.Size = New System.Drawing.Size(12, 12)
        Me.Label32.TabIndex = 63
        Me.Label32.Text = "-"
        '
        'txt_job_fax_bottom
        '
        Me.txt_job_fax_bottom.Location = New System.Drawing.Point(248, 174)
        Me.txt_job_fax_bottom.Name = "txt_job_fax_bottom"
        Me.txt_job_fax_bottom.Size = New System.Drawing.Size(45, 19)
        Me.txt_job_fax_bottom.TabIndex = 64
        '
        'Label33
        '
        Me.Label33.Location = New System.Drawing.Point(370, 178)
        Me.Label33.Name = "Label33"
        Me.Label33.Size = New System.Drawing.Size(44, 12)
        Me.Label33.TabIndex = 65
        Me.Label33.Text = "メール"
        '
        'txt_job_mail_top
        '
        Me.txt_job_mail_top.Location = New System.Drawing.Point(420, 174)
        Me.txt_job_mail_top.Name = "txt_job_mail_top"
        Me.txt_job_mail_top.Size = New System.Drawing.Size(140, 19)
        Me.txt_job_mail_top.TabIndex = 66
        '
        'Label34
        '
        Me.Label34.Location = New System.Drawing.Point(566, 178)
        Me.Label34.Name = "Label34"
        Me.Label34.Size = New System.Drawing.Size(12, 12)
        Me.Label34.TabIndex = 67
        Me.Label34.Text = "@"
        '
        'txt_job_mail_bottom
        '
        Me.txt_job_mail_bottom.Location = New System.Drawing.Point(580, 174)
        Me.txt_job_mail_bottom.Name = "txt_job_mail_bottom"
        Me.txt_job_mail_bottom.Size = New System.Drawing.Size(160, 19)
        Me.txt_job_mail_bottom.TabIndex = 68
        '
        'Label35
        '
        Me.Label35.Location = New System.Drawing.Point(8, 204)
        Me.Label35.Name = "Label35"
        Me.Label35.Size = New System.Drawing.Size(104, 12)
        Me.Label35.TabIndex = 69
        Me.Label35.Text = "メモ"
        '
        'txt_job_memo
        '
        Me.txt_job_memo.Location = New System.Drawing.Point(118, 200)
        Me.txt_job_memo.Multiline = True
        Me.txt_job_memo.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txt_job_memo.Name = "txt_job_memo"
        Me.txt_job_memo.Size = New System.Drawing.Size(560, 36)
        Me.txt_job_memo.TabIndex = 70
        '
        'btn_regist
        '
        Me.btn_regist.BackColor = System.Drawing.Color.Gainsboro
        Me.btn_regist.Location = New System.Drawing.Point(500, 430)
        Me.btn_regist.Name = "btn_regist"
        Me.btn_regist.Size = New System.Drawing.Size(110, 28)
        Me.btn_regist.TabIndex = 71
        Me.btn_regist.Text = "登録する"
        Me.btn_regist.UseVisualStyleBackColor = False
        '
        'btn_cancel
        '
        Me.btn_cancel.BackColor = System.Drawing.Color.Gainsboro
        Me.btn_cancel.Location = New System.Drawing.Point(630, 430)
        Me.btn_cancel.Name = "btn_cancel"
        Me.btn_cancel.Size = New System.Drawing.Size(110, 28)
        Me.btn_cancel.TabIndex = 72
        Me.btn_cancel.Text = "キャンセル"
        Me.btn_cancel.UseVisualStyleBackColor = False
        '
        'frm_customer_family
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(200, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(760, 470)
        Me.Controls.Add(Me.btn_cancel)
        Me.Controls.Add(Me.btn_regist)
        Me.Controls.Add(Me.grp_job)
        Me.Controls.Add(Me.txt_family_memo)
        Me.Controls.Add(Me.Label15)
        Me.Controls.Add(Me.cmb_living)
        Me.Controls.Add(Me.Label14)
        Me.Controls.Add(Me.Label13)
        Me.Controls.Add(Me.cmb_input_day)
        Me.Controls.Add(Me.Label12)
        Me.Controls.Add(Me.cmb_input_month)
        Me.Controls.Add(Me.Label11)
        Me.Controls.Add(Me.cmb_input_year)
        Me.Controls.Add(Me.Label10)
        Me.Controls.Add(Me.cmb_generation)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.cmb_birthday_day)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.cmb_birthday_month)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.cmb_birthday_year)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.cmb_sex)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.cmb_relation)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.txt_name_kana)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.txt_name)
        Me.Controls.Add(Me.Label1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frm_customer_family"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "家族情報登録"
        Me.grp_job.ResumeLayout(False)
        Me.grp_job.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents txt_name As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents txt_name_kana As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents cmb_relation As System.Windows.Forms.ComboBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents cmb_sex As System.Windows.Forms.ComboBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents cmb_birthday_year As System.Windows.Forms.ComboBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents cmb_birthday_month As System.Windows.Forms.ComboBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents cmb_birthday_day As System.Windows.Forms.ComboBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents cmb_generation As System.Windows.Forms.ComboBox
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents cmb_input_year As System.Windows.Forms.ComboBox
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents cmb_input_month As System.Windows.Forms.ComboBox
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents cmb_input_day As System.Windows.Forms.ComboBox
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents cmb_living As System.Windows.Forms.ComboBox
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents txt_family_memo As System.Windows.Forms.TextBox
    Friend WithEvents grp_job As System.Windows.Forms.GroupBox
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents cmb_job As System.Windows.Forms.ComboBox
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents txt_corp_name As System.Windows.Forms.TextBox
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents txt_section As System.Windows.Forms.TextBox
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents txt_post As System.Windows.Forms.TextBox
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents txt_job_zip_top As System.Windows.Forms.TextBox
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents txt_job_zip_bottom As System.Windows.Forms.TextBox
    Friend WithEvents btn_job_zip_search As System.Windows.Forms.Button
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents txt_job_address As System.Windows.Forms.TextBox
    Friend WithEvents Label23 As System.Windows.Forms.Label
    Friend WithEvents txt_job_address2 As System.Windows.Forms.TextBox
    Friend WithEvents Label24 As System.Windows.Forms.Label
    Friend WithEvents txt_job_phone_top As System.Windows.Forms.TextBox
    Friend WithEvents Label25 As System.Windows.Forms.Label
    Friend WithEvents txt_job_phone_middle As System.Windows.Forms.TextBox
    Friend WithEvents Label26 As System.Windows.Forms.Label
    Friend WithEvents txt_job_phone_bottom As System.Windows.Forms.TextBox
    Friend WithEvents Label27 As System.Windows.Forms.Label
    Friend WithEvents txt_job_direct_top As System.Windows.Forms.TextBox
    Friend WithEvents Label28 As System.Windows.Forms.Label
    Friend WithEvents txt_job_direct_middle As System.Windows.Forms.TextBox
    Friend WithEvents Label29 As System.Windows.Forms.Label
    Friend WithEvents txt_job_direct_bottom As System.Windows.Forms.TextBox
    Friend WithEvents Label30 As System.Windows.Forms.Label
    Friend WithEvents txt_job_fax_top As System.Windows.Forms.TextBox
    Friend WithEvents Label31 As System.Windows.Forms.Label
    Friend WithEvents txt_job_fax_middle As System.Windows.Forms.TextBox
    Friend WithEvents Label32 As System.Windows.Forms.Label
    Friend WithEvents txt_job_fax_bottom As System.Windows.Forms.TextBox
    Friend WithEvents Label33 As System.Windows.Forms.Label
    Friend WithEvents txt_job_mail_top As System.Windows.Forms.TextBox
    Friend WithEvents Label34 As System.Windows.Forms.Label
    Friend WithEvents txt_job_mail_bottom As System.Windows.Forms.TextBox
    Friend WithEvents Label35 As System.Windows.Forms.Label
    Friend WithEvents txt_job_memo As System.Windows.Forms.TextBox
    Friend WithEvents btn_regist As System.Windows.Forms.Button
    Friend WithEvents btn_cancel As System.Windows.Forms.Button
End Class
