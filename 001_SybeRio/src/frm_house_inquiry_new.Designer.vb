Partial Class frm_house_inquiry_new
    Inherits System.Windows.Forms.Form

    'メモ: 以下のプロシージャは Windows フォーム デザイナーで必要です。
    'Windows フォーム デザイナーを使用して変更できます。  
    'コード エディターを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.grp_introducer = New System.Windows.Forms.GroupBox
        Me.btn_cus_search_cd = New System.Windows.Forms.Button
        Me.btn_cus_search_kana = New System.Windows.Forms.Button
        Me.btn_cus_search_name = New System.Windows.Forms.Button
        Me.btn_intr_clear = New System.Windows.Forms.Button
        Me.txt_intr_memo = New System.Windows.Forms.TextBox
        Me.Label10 = New System.Windows.Forms.Label
        Me.btn_intr_search_cd = New System.Windows.Forms.Button
        Me.btn_intr_search_kana = New System.Windows.Forms.Button
        Me.Label6 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.txt_intr_customer_name = New System.Windows.Forms.TextBox
        Me.btn_intr_search_serch = New System.Windows.Forms.Button
        Me.Label3 = New System.Windows.Forms.Label
        Me.btn_intr_zip_search = New System.Windows.Forms.Button
        Me.Label14 = New System.Windows.Forms.Label
        Me.Label15 = New System.Windows.Forms.Label
        Me.Label16 = New System.Windows.Forms.Label
        Me.Label17 = New System.Windows.Forms.Label
        Me.Label18 = New System.Windows.Forms.Label
        Me.txt_intr_address2 = New System.Windows.Forms.TextBox
        Me.txt_intr_address1 = New System.Windows.Forms.TextBox
        Me.Label19 = New System.Windows.Forms.Label
        Me.Label20 = New System.Windows.Forms.Label
        Me.Label21 = New System.Windows.Forms.Label
        Me.lbl_address1 = New System.Windows.Forms.Label
        Me.Label23 = New System.Windows.Forms.Label
        Me.Label24 = New System.Windows.Forms.Label
        Me.Label61 = New System.Windows.Forms.Label
        Me.Label63 = New System.Windows.Forms.Label
        Me.Label64 = New System.Windows.Forms.Label
        Me.txt_intr_name = New System.Windows.Forms.TextBox
        Me.Label65 = New System.Windows.Forms.Label
        Me.grp_customer = New System.Windows.Forms.GroupBox
        Me.cmb_attribute2 = New System.Windows.Forms.ComboBox
        Me.lbl_attribute2 = New System.Windows.Forms.Label
        Me.cmb_attribute1 = New System.Windows.Forms.ComboBox
        Me.lbl_attribute1 = New System.Windows.Forms.Label
        Me.cmb_cus_salesman = New System.Windows.Forms.ComboBox
        Me.Label5 = New System.Windows.Forms.Label
        Me.cmb_attribute = New System.Windows.Forms.ComboBox
        Me.cmb_cus_rank = New System.Windows.Forms.ComboBox
        Me.lbl_attribute = New System.Windows.Forms.Label
        Me.lbl_rank = New System.Windows.Forms.Label
        Me.lbl_recognition = New System.Windows.Forms.Label
        Me.lbl_zip = New System.Windows.Forms.Label
        Me.cmb_kind = New System.Windows.Forms.ComboBox
        Me.lbl_customer_cd = New System.Windows.Forms.Label
        Me.lbl_mail = New System.Windows.Forms.Label
        Me.lbl_name = New System.Windows.Forms.Label
        Me.lbl_name_kana = New System.Windows.Forms.Label
        Me.Label44 = New System.Windows.Forms.Label
        Me.lbl_address = New System.Windows.Forms.Label
        Me.Label45 = New System.Windows.Forms.Label
        Me.lbl_address2 = New System.Windows.Forms.Label
        Me.Label46 = New System.Windows.Forms.Label
        Me.lbl_phone = New System.Windows.Forms.Label
        Me.Label47 = New System.Windows.Forms.Label
        Me.lbl_birthday = New System.Windows.Forms.Label
        Me.cmb_day = New System.Windows.Forms.ComboBox
        Me.txt_cust_customer_cd = New System.Windows.Forms.TextBox
        Me.cmb_month = New System.Windows.Forms.ComboBox
        Me.txt_cust_recognition = New System.Windows.Forms.TextBox
        Me.cmb_year = New System.Windows.Forms.ComboBox
        Me.txt_cust_name = New System.Windows.Forms.TextBox
        Me.Label48 = New System.Windows.Forms.Label
        Me.txt_cust_address1 = New System.Windows.Forms.TextBox
        Me.Label49 = New System.Windows.Forms.Label
        Me.txt_cust_address2 = New System.Windows.Forms.TextBox
        Me.Label50 = New System.Windows.Forms.Label
        Me.Label51 = New System.Windows.Forms.Label
        Me.Label52 = New System.Windows.Forms.Label
        Me.Label53 = New System.Windows.Forms.Label
        Me.cmb_sex = New System.Windows.Forms.ComboBox
        Me.Label54 = New System.Windows.Forms.Label
        Me.Label55 = New System.Windows.Forms.Label
        Me.txt_customer_memo = New System.Windows.Forms.TextBox
        Me.lbl_kind = New System.Windows.Forms.Label
        Me.lbl_fax = New System.Windows.Forms.Label
        Me.lbl_sex = New System.Windows.Forms.Label
        Me.lbl_mobile = New System.Windows.Forms.Label
        Me.btn_cancel = New System.Windows.Forms.Button
        Me.btn_regist = New System.Windows.Forms.Button
        Me.grp_inquiry = New System.Windows.Forms.GroupBox
        Me.cmb_construction_form = New System.Windows.Forms.ComboBox
        Me.Label62 = New System.Windows.Forms.Label
        Me.Label7 = New System.Windows.Forms.Label
        Me.Label8 = New System.Windows.Forms.Label
        Me.Label9 = New System.Windows.Forms.Label
        Me.cmb_reception_day = New System.Windows.Forms.ComboBox
        Me.cmb_reception_month = New System.Windows.Forms.ComboBox
        Me.cmb_reception_year = New System.Windows.Forms.ComboBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.txt_inquiry_memo = New System.Windows.Forms.TextBox
        Me.cmb_rank = New System.Windows.Forms.ComboBox
        Me.Label42 = New System.Windows.Forms.Label
        Me.cmb_inquiry_div = New System.Windows.Forms.ComboBox
        Me.Label41 = New System.Windows.Forms.Label
        Me.cmb_salesman = New System.Windows.Forms.ComboBox
        Me.Label40 = New System.Windows.Forms.Label
        Me.Label38 = New System.Windows.Forms.Label
        Me.cmb_receptionist = New System.Windows.Forms.ComboBox
        Me.Label37 = New System.Windows.Forms.Label
        Me.grp_house = New System.Windows.Forms.GroupBox
        Me.Label57 = New System.Windows.Forms.Label
        Me.cmb_building_unit = New System.Windows.Forms.ComboBox
        Me.cmb_land_unit = New System.Windows.Forms.ComboBox
        Me.Label58 = New System.Windows.Forms.Label
        Me.Label59 = New System.Windows.Forms.Label
        Me.cmb_layout = New System.Windows.Forms.ComboBox
        Me.Label56 = New System.Windows.Forms.Label
        Me.cmb_building_structure = New System.Windows.Forms.ComboBox
        Me.cmb_maker = New System.Windows.Forms.ComboBox
        Me.Label11 = New System.Windows.Forms.Label
        Me.Label12 = New System.Windows.Forms.Label
        Me.cmb_building_type = New System.Windows.Forms.ComboBox
        Me.cmb_Possession = New System.Windows.Forms.ComboBox
        Me.Label13 = New System.Windows.Forms.Label
        Me.Label39 = New System.Windows.Forms.Label
        Me.txt_house_cd = New System.Windows.Forms.TextBox
        Me.Label43 = New System.Windows.Forms.Label
        Me.txt_house_memo = New System.Windows.Forms.TextBox
        Me.cmb_fiscal_year = New System.Windows.Forms.ComboBox
        Me.Label36 = New System.Windows.Forms.Label
        Me.Label34 = New System.Windows.Forms.Label
        Me.Label35 = New System.Windows.Forms.Label
        Me.Label33 = New System.Windows.Forms.Label
        Me.Label31 = New System.Windows.Forms.Label
        Me.Label32 = New System.Windows.Forms.Label
        Me.Label30 = New System.Windows.Forms.Label
        Me.txt_house_address2 = New System.Windows.Forms.TextBox
        Me.txt_house_address1 = New System.Windows.Forms.TextBox
        Me.Label28 = New System.Windows.Forms.Label
        Me.Label29 = New System.Windows.Forms.Label
        Me.Label26 = New System.Windows.Forms.Label
        Me.Label27 = New System.Windows.Forms.Label
        Me.txt_house_name = New System.Windows.Forms.TextBox
        Me.Label25 = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.Label22 = New System.Windows.Forms.Label
        Me.txt_customer_code = New LimitTextBox
        Me.txt_intr_customer_kana = New LimitTextBox
        Me.txt_introducer_cd = New LimitTextBox
        Me.txt_intr_customer_cd = New LimitTextBox
        Me.txt_intr_name_kana = New LimitTextBox
        Me.txt_intr_fax_bottom = New LimitTextBox
        Me.txt_intr_fax_middle = New LimitTextBox
        Me.txt_intr_fax_top = New LimitTextBox
        Me.txt_intr_mobile_bottom = New LimitTextBox
        Me.txt_intr_mobile_middle = New LimitTextBox
        Me.txt_intr_mobile_top = New LimitTextBox
        Me.txt_intr_phone_bottom = New LimitTextBox
        Me.txt_intr_phone_middle = New LimitTextBox
        Me.txt_intr_zip_bottom = New LimitTextBox
        Me.txt_intr_zip_top = New LimitTextBox
        Me.txt_intr_phone_top = New LimitTextBox
        Me.txt_cust_mail_bottom = New LimitTextBox
        Me.txt_cust_mail_top = New LimitTextBox
        Me.txt_cust_fax_bottom = New LimitTextBox
        Me.txt_cust_fax_middle = New LimitTextBox
        Me.txt_cust_fax_top = New LimitTextBox
        Me.txt_cust_mobile_bottom = New LimitTextBox
        Me.txt_cust_mobile_middle = New LimitTextBox
        Me.txt_cust_mobile_top = New LimitTextBox
        Me.txt_cust_phone_bottom = New LimitTextBox
        Me.txt_cust_phone_middle = New LimitTextBox
        Me.txt_cust_phone_top = New LimitTextBox
        Me.txt_cust_zip_bottom = New LimitTextBox
        Me.txt_cust_zip_top = New LimitTextBox
        Me.txt_cust_name_kana = New LimitTextBox
        Me.txt_common_id = New LimitTextBox
        Me.txt_parking = New LimitTextBox
        Me.txt_building_area = New LimitTextBox
        Me.txt_land_area = New LimitTextBox
        Me.txt_house_fax_bottom = New LimitTextBox
        Me.txt_house_fax_middle = New LimitTextBox
        Me.txt_house_fax_top = New LimitTextBox
        Me.txt_house_phone_bottom = New LimitTextBox
        Me.txt_house_phone_middle = New LimitTextBox
        Me.txt_house_phone_top = New LimitTextBox
        Me.txt_house_zip_bottom = New LimitTextBox
        Me.txt_house_zip_top = New LimitTextBox
        Me.grp_introducer.SuspendLayout()
        Me.grp_customer.SuspendLayout()
        Me.grp_inquiry.SuspendLayout()
        Me.grp_house.SuspendLayout()
        Me.SuspendLayout()
        '
        'grp_introducer
        '
        Me.grp_introducer.BackColor = System.Drawing.Color.FromArgb(CType(CType(130, Byte), Integer), CType(CType(195, Byte), Integer), CType(CType(240, Byte), Integer))
        Me.grp_introducer.Controls.Add(Me.txt_customer_code)
        Me.grp_introducer.Controls.Add(Me.btn_cus_search_cd)
        Me.grp_introducer.Controls.Add(Me.btn_cus_search_kana)
        Me.grp_introducer.Controls.Add(Me.btn_cus_search_name)
        Me.grp_introducer.Controls.Add(Me.txt_intr_customer_kana)
        Me.grp_introducer.Controls.Add(Me.btn_intr_clear)
        Me.grp_introducer.Controls.Add(Me.txt_introducer_cd)
        Me.grp_introducer.Controls.Add(Me.txt_intr_customer_cd)
        Me.grp_introducer.Controls.Add(Me.txt_intr_name_kana)
        Me.grp_introducer.Controls.Add(Me.txt_intr_fax_bottom)
        Me.grp_introducer.Controls.Add(Me.txt_intr_fax_middle)
        Me.grp_introducer.Controls.Add(Me.txt_intr_fax_top)
        Me.grp_introducer.Controls.Add(Me.txt_intr_mobile_bottom)
        Me.grp_introducer.Controls.Add(Me.txt_intr_mobile_middle)
        Me.grp_introducer.Controls.Add(Me.txt_intr_mobile_top)
        Me.grp_introducer.Controls.Add(Me.txt_intr_phone_bottom)
        Me.grp_introducer.Controls.Add(Me.txt_intr_phone_middle)
        Me.grp_introducer.Controls.Add(Me.txt_intr_zip_bottom)
        Me.grp_introducer.Controls.Add(Me.txt_intr_zip_top)
        Me.grp_introducer.Controls.Add(Me.txt_intr_phone_top)
        Me.grp_introducer.Controls.Add(Me.txt_intr_memo)
        Me.grp_introducer.Controls.Add(Me.Label10)
        Me.grp_introducer.Controls.Add(Me.btn_intr_search_cd)
        Me.grp_introducer.Controls.Add(Me.btn_intr_search_kana)
        Me.grp_introducer.Controls.Add(Me.Label6)
        Me.grp_introducer.Controls.Add(Me.Label4)
        Me.grp_introducer.Controls.Add(Me.txt_intr_customer_name)
        Me.grp_introducer.Controls.Add(Me.btn_intr_search_serch)
        Me.grp_introducer.Controls.Add(Me.Label3)
        Me.grp_introducer.Controls.Add(Me.btn_intr_zip_search)
        Me.grp_introducer.Controls.Add(Me.Label14)
        Me.grp_introducer.Controls.Add(Me.Label15)
        Me.grp_introducer.Controls.Add(Me.Label16)
        Me.grp_introducer.Controls.Add(Me.Label17)
        Me.grp_introducer.Controls.Add(Me.Label18)
        Me.grp_introducer.Controls.Add(Me.txt_intr_address2)
        Me.grp_introducer.Controls.Add(Me.txt_intr_address1)
        Me.grp_introducer.Controls.Add(Me.Label19)
        Me.grp_introducer.Controls.Add(Me.Label20)
        Me.grp_introducer.Controls.Add(Me.Label21)
        Me.grp_introducer.Controls.Add(Me.lbl_address1)
        Me.grp_introducer.Controls.Add(Me.Label23)
        Me.grp_introducer.Controls.Add(Me.Label24)
        Me.grp_introducer.Controls.Add(Me.Label61)
        Me.grp_introducer.Controls.Add(Me.Label63)
        Me.grp_introducer.Controls.Add(Me.Label64)
        Me.grp_introducer.Controls.Add(Me.txt_intr_name)
        Me.grp_introducer.Controls.Add(Me.Label65)
        Me.grp_introducer.Location = New System.Drawing.Point(9, 374)
        Me.grp_introducer.Name = "grp_introducer"
        Me.grp_introducer.Size = New System.Drawing.Size(481, 280)
        Me.grp_introducer.TabIndex = 12
        Me.grp_introducer.TabStop = False
        Me.grp_introducer.Text = "紹介者情報"
        '
        'btn_cus_search_cd
        '
        Me.btn_cus_search_cd.BackColor = System.Drawing.Color.Gainsboro
        Me.btn_cus_search_cd.Location = New System.Drawing.Point(232, 61)
        Me.btn_cus_search_cd.Name = "btn_cus_search_cd"
        Me.btn_cus_search_cd.Size = New System.Drawing.Size(150, 23)
        Me.btn_cus_search_cd.TabIndex = 241
        Me.btn_cus_search_cd.Text = "紹介者顧客コード検索"
        Me.btn_cus_search_cd.UseVisualStyleBackColor = False
        '
        'btn_cus_search_kana
        '
        Me.btn_cus_search_kana.BackColor = System.Drawing.Color.Gainsboro
        Me.btn_cus_search_kana.Location = New System.Drawing.Point(232, 38)
        Me.btn_cus_search_kana.Name = "btn_cus_search_kana"
        Me.btn_cus_search_kana.Size = New System.Drawing.Size(120, 23)
        Me.btn_cus_search_kana.TabIndex = 240
        Me.btn_cus_search_kana.Text = "紹介者カナ検索"
        Me.btn_cus_search_kana.UseVisualStyleBackColor = False
        '
        'btn_cus_search_name
        '
        Me.btn_cus_search_name.BackColor = System.Drawing.Color.Gainsboro
        Me.btn_cus_search_name.Location = New System.Drawing.Point(232, 15)
        Me.btn_cus_search_name.Name = "btn_cus_search_name"
        Me.btn_cus_search_name.Size = New System.Drawing.Size(120, 23)
        Me.btn_cus_search_name.TabIndex = 239
        Me.btn_cus_search_name.Text = "紹介者氏名検索"
        Me.btn_cus_search_name.UseVisualStyleBackColor = False
        '
        'btn_intr_clear
        '
        Me.btn_intr_clear.BackColor = System.Drawing.Color.Gainsboro
        Me.btn_intr_clear.Location = New System.Drawing.Point(377, 18)
        Me.btn_intr_clear.Name = "btn_intr_clear"
        Me.btn_intr_clear.Size = New System.Drawing.Size(72, 36)
        Me.btn_intr_clear.TabIndex = 235
        Me.btn_intr_clear.TabStop = False
        Me.btn_intr_clear.Text = "クリア"
        Me.btn_intr_clear.UseVisualStyleBackColor = False
        '
        'txt_intr_memo
        '
        Me.txt_intr_memo.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt_intr_memo.Enabled = False
        Me.txt_intr_memo.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txt_intr_memo.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.txt_intr_memo.Location = New System.Drawing.Point(86, 222)
        Me.txt_intr_memo.MaxLength = 200
        Me.txt_intr_memo.Multiline = True
        Me.txt_intr_memo.Name = "txt_intr_memo"
        Me.txt_intr_memo.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txt_intr_memo.Size = New System.Drawing.Size(388, 45)
        Me.txt_intr_memo.TabIndex = 22
        '
        'Label10
        '
        Me.Label10.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label10.Location = New System.Drawing.Point(4, 222)
        Me.Label10.Name = "Label10"
        Me.Label10.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label10.Size = New System.Drawing.Size(82, 45)
        Me.Label10.TabIndex = 228
        Me.Label10.Text = "メモ" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "(200文字)"
        Me.Label10.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'btn_intr_search_cd
        '
        Me.btn_intr_search_cd.BackColor = System.Drawing.Color.Gainsboro
        Me.btn_intr_search_cd.Location = New System.Drawing.Point(324, 61)
        Me.btn_intr_search_cd.Name = "btn_intr_search_cd"
        Me.btn_intr_search_cd.Size = New System.Drawing.Size(145, 23)
        Me.btn_intr_search_cd.TabIndex = 5
        Me.btn_intr_search_cd.Text = "紹介者顧客コード検索"
        Me.btn_intr_search_cd.UseVisualStyleBackColor = False
        Me.btn_intr_search_cd.Visible = False
        '
        'btn_intr_search_kana
        '
        Me.btn_intr_search_kana.BackColor = System.Drawing.Color.Gainsboro
        Me.btn_intr_search_kana.Location = New System.Drawing.Point(324, 38)
        Me.btn_intr_search_kana.Name = "btn_intr_search_kana"
        Me.btn_intr_search_kana.Size = New System.Drawing.Size(111, 23)
        Me.btn_intr_search_kana.TabIndex = 3
        Me.btn_intr_search_kana.Text = "紹介者カナ検索"
        Me.btn_intr_search_kana.UseVisualStyleBackColor = False
        Me.btn_intr_search_kana.Visible = False
        '
        'Label6
        '
        Me.Label6.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label6.Location = New System.Drawing.Point(4, 38)
        Me.Label6.Name = "Label6"
        Me.Label6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label6.Size = New System.Drawing.Size(82, 23)
        Me.Label6.TabIndex = 152
        Me.Label6.Text = "紹介者カナ"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label4
        '
        Me.Label4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label4.Location = New System.Drawing.Point(4, 61)
        Me.Label4.Name = "Label4"
        Me.Label4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label4.Size = New System.Drawing.Size(82, 23)
        Me.Label4.TabIndex = 150
        Me.Label4.Text = "顧客コード"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txt_intr_customer_name
        '
        Me.txt_intr_customer_name.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt_intr_customer_name.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txt_intr_customer_name.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.txt_intr_customer_name.Location = New System.Drawing.Point(86, 15)
        Me.txt_intr_customer_name.MaxLength = 40
        Me.txt_intr_customer_name.Name = "txt_intr_customer_name"
        Me.txt_intr_customer_name.Size = New System.Drawing.Size(146, 23)
        Me.txt_intr_customer_name.TabIndex = 0
        '
        'btn_intr_search_serch
        '
        Me.btn_intr_search_serch.BackColor = System.Drawing.Color.Gainsboro
        Me.btn_intr_search_serch.Location = New System.Drawing.Point(324, 15)
        Me.btn_intr_search_serch.Name = "btn_intr_search_serch"
        Me.btn_intr_search_serch.Size = New System.Drawing.Size(111, 23)
        Me.btn_intr_search_serch.TabIndex = 1
        Me.btn_intr_search_serch.Text = "紹介者氏名検索"
        Me.btn_intr_search_serch.UseVisualStyleBackColor = False
        Me.btn_intr_search_serch.Visible = False
        '
        'Label3
        '
        Me.Label3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label3.Location = New System.Drawing.Point(4, 15)
        Me.Label3.Name = "Label3"
        Me.Label3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label3.Size = New System.Drawing.Size(82, 23)
        Me.Label3.TabIndex = 147
        Me.Label3.Text = "紹介者氏名"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'btn_intr_zip_search
        '
        Me.btn_intr_zip_search.BackColor = System.Drawing.Color.Gainsboro
        Me.btn_intr_zip_search.Location = New System.Drawing.Point(233, 107)
        Me.btn_intr_zip_search.Name = "btn_intr_zip_search"
        Me.btn_intr_zip_search.Size = New System.Drawing.Size(111, 23)
        Me.btn_intr_zip_search.TabIndex = 10
        Me.btn_intr_zip_search.Text = "郵便番号から入力"
        Me.btn_intr_zip_search.UseVisualStyleBackColor = False
        Me.btn_intr_zip_search.Visible = False
        '
        'Label14
        '
        Me.Label14.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label14.Location = New System.Drawing.Point(421, 176)
        Me.Label14.Name = "Label14"
        Me.Label14.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label14.Size = New System.Drawing.Size(13, 23)
        Me.Label14.TabIndex = 133
        Me.Label14.Text = "-"
        Me.Label14.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label15
        '
        Me.Label15.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label15.Location = New System.Drawing.Point(187, 199)
        Me.Label15.Name = "Label15"
        Me.Label15.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label15.Size = New System.Drawing.Size(13, 23)
        Me.Label15.TabIndex = 132
        Me.Label15.Text = "-"
        Me.Label15.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label16
        '
        Me.Label16.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label16.Location = New System.Drawing.Point(147, 107)
        Me.Label16.Name = "Label16"
        Me.Label16.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label16.Size = New System.Drawing.Size(18, 23)
        Me.Label16.TabIndex = 131
        Me.Label16.Text = "-"
        Me.Label16.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label17
        '
        Me.Label17.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label17.Location = New System.Drawing.Point(368, 176)
        Me.Label17.Name = "Label17"
        Me.Label17.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label17.Size = New System.Drawing.Size(13, 23)
        Me.Label17.TabIndex = 130
        Me.Label17.Text = "-"
        Me.Label17.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label18
        '
        Me.Label18.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label18.Location = New System.Drawing.Point(134, 199)
        Me.Label18.Name = "Label18"
        Me.Label18.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label18.Size = New System.Drawing.Size(13, 23)
        Me.Label18.TabIndex = 129
        Me.Label18.Text = "-"
        Me.Label18.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txt_intr_address2
        '
        Me.txt_intr_address2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt_intr_address2.Enabled = False
        Me.txt_intr_address2.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txt_intr_address2.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.txt_intr_address2.Location = New System.Drawing.Point(86, 153)
        Me.txt_intr_address2.MaxLength = 150
        Me.txt_intr_address2.Name = "txt_intr_address2"
        Me.txt_intr_address2.Size = New System.Drawing.Size(388, 23)
        Me.txt_intr_address2.TabIndex = 12
        '
        'txt_intr_address1
        '
        Me.txt_intr_address1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt_intr_address1.Enabled = False
        Me.txt_intr_address1.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txt_intr_address1.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.txt_intr_address1.Location = New System.Drawing.Point(86, 130)
        Me.txt_intr_address1.MaxLength = 300
        Me.txt_intr_address1.Name = "txt_intr_address1"
        Me.txt_intr_address1.Size = New System.Drawing.Size(388, 23)
        Me.txt_intr_address1.TabIndex = 11
        '
        'Label19
        '
        Me.Label19.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label19.Location = New System.Drawing.Point(187, 176)
        Me.Label19.Name = "Label19"
        Me.Label19.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label19.Size = New System.Drawing.Size(13, 23)
        Me.Label19.TabIndex = 128
        Me.Label19.Text = "-"
        Me.Label19.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label20
        '
        Me.Label20.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label20.Location = New System.Drawing.Point(134, 176)
        Me.Label20.Name = "Label20"
        Me.Label20.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label20.Size = New System.Drawing.Size(13, 23)
        Me.Label20.TabIndex = 127
        Me.Label20.Text = "-"
        Me.Label20.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label21
        '
        Me.Label21.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label21.Font = New System.Drawing.Font("MS UI Gothic", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label21.Location = New System.Drawing.Point(4, 153)
        Me.Label21.Name = "Label21"
        Me.Label21.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label21.Size = New System.Drawing.Size(82, 23)
        Me.Label21.TabIndex = 126
        Me.Label21.Text = "(マンション名など)"
        Me.Label21.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_address1
        '
        Me.lbl_address1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_address1.Location = New System.Drawing.Point(4, 130)
        Me.lbl_address1.Name = "lbl_address1"
        Me.lbl_address1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbl_address1.Size = New System.Drawing.Size(82, 23)
        Me.lbl_address1.TabIndex = 125
        Me.lbl_address1.Text = "紹介者住所"
        Me.lbl_address1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label23
        '
        Me.Label23.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label23.Location = New System.Drawing.Point(4, 107)
        Me.Label23.Name = "Label23"
        Me.Label23.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label23.Size = New System.Drawing.Size(82, 23)
        Me.Label23.TabIndex = 124
        Me.Label23.Text = "郵便番号"
        Me.Label23.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label24
        '
        Me.Label24.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label24.Font = New System.Drawing.Font("MS UI Gothic", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label24.Location = New System.Drawing.Point(238, 176)
        Me.Label24.Name = "Label24"
        Me.Label24.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label24.Size = New System.Drawing.Size(82, 23)
        Me.Label24.TabIndex = 123
        Me.Label24.Text = "電話番号2"
        Me.Label24.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label61
        '
        Me.Label61.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label61.Location = New System.Drawing.Point(4, 199)
        Me.Label61.Name = "Label61"
        Me.Label61.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label61.Size = New System.Drawing.Size(82, 23)
        Me.Label61.TabIndex = 122
        Me.Label61.Text = "FAX"
        Me.Label61.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label63
        '
        Me.Label63.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label63.Location = New System.Drawing.Point(4, 176)
        Me.Label63.Name = "Label63"
        Me.Label63.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label63.Size = New System.Drawing.Size(82, 23)
        Me.Label63.TabIndex = 121
        Me.Label63.Text = "電話番号1"
        Me.Label63.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label64
        '
        Me.Label64.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label64.Location = New System.Drawing.Point(232, 84)
        Me.Label64.Name = "Label64"
        Me.Label64.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label64.Size = New System.Drawing.Size(88, 23)
        Me.Label64.TabIndex = 120
        Me.Label64.Text = "カナ"
        Me.Label64.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txt_intr_name
        '
        Me.txt_intr_name.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt_intr_name.Enabled = False
        Me.txt_intr_name.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txt_intr_name.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.txt_intr_name.Location = New System.Drawing.Point(86, 84)
        Me.txt_intr_name.MaxLength = 40
        Me.txt_intr_name.Name = "txt_intr_name"
        Me.txt_intr_name.Size = New System.Drawing.Size(146, 23)
        Me.txt_intr_name.TabIndex = 6
        '
        'Label65
        '
        Me.Label65.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label65.Location = New System.Drawing.Point(4, 84)
        Me.Label65.Name = "Label65"
        Me.Label65.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label65.Size = New System.Drawing.Size(82, 23)
        Me.Label65.TabIndex = 119
        Me.Label65.Text = "氏名"
        Me.Label65.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'grp_customer
        '
        Me.grp_customer.BackColor = System.Drawing.Color.FromArgb(CType(CType(130, Byte), Integer), CType(CType(195, Byte), Integer), CType(CType(240, Byte), Integer))
        Me.grp_customer.Controls.Add(Me.cmb_attribute2)
        Me.grp_customer.Controls.Add(Me.lbl_attribute2)
        Me.grp_customer.Controls.Add(Me.cmb_attribute1)
        Me.grp_customer.Controls.Add(Me.lbl_attribute1)
        Me.grp_customer.Controls.Add(Me.cmb_cus_salesman)
        Me.grp_customer.Controls.Add(Me.Label5)
        Me.grp_customer.Controls.Add(Me.cmb_attribute)
        Me.grp_customer.Controls.Add(Me.cmb_cus_rank)
        Me.grp_customer.Controls.Add(Me.lbl_attribute)
        Me.grp_customer.Controls.Add(Me.lbl_rank)
        Me.grp_customer.Controls.Add(Me.txt_cust_mail_bottom)
        Me.grp_customer.Controls.Add(Me.txt_cust_mail_top)
        Me.grp_customer.Controls.Add(Me.txt_cust_fax_bottom)
        Me.grp_customer.Controls.Add(Me.txt_cust_fax_middle)
        Me.grp_customer.Controls.Add(Me.txt_cust_fax_top)
        Me.grp_customer.Controls.Add(Me.txt_cust_mobile_bottom)
        Me.grp_customer.Controls.Add(Me.txt_cust_mobile_middle)
        Me.grp_customer.Controls.Add(Me.txt_cust_mobile_top)
        Me.grp_customer.Controls.Add(Me.txt_cust_phone_bottom)
        Me.grp_customer.Controls.Add(Me.txt_cust_phone_middle)
        Me.grp_customer.Controls.Add(Me.txt_cust_phone_top)
        Me.grp_customer.Controls.Add(Me.txt_cust_zip_bottom)
        Me.grp_customer.Controls.Add(Me.txt_cust_zip_top)
        Me.grp_customer.Controls.Add(Me.txt_cust_name_kana)
        Me.grp_customer.Controls.Add(Me.lbl_recognition)
        Me.grp_customer.Controls.Add(Me.lbl_zip)
        Me.grp_customer.Controls.Add(Me.cmb_kind)
        Me.grp_customer.Controls.Add(Me.lbl_customer_cd)
        Me.grp_customer.Controls.Add(Me.lbl_mail)
        Me.grp_customer.Controls.Add(Me.lbl_name)
        Me.grp_customer.Controls.Add(Me.lbl_name_kana)
        Me.grp_customer.Controls.Add(Me.Label44)
        Me.grp_customer.Controls.Add(Me.lbl_address)
        Me.grp_customer.Controls.Add(Me.Label45)
        Me.grp_customer.Controls.Add(Me.lbl_address2)
        Me.grp_customer.Controls.Add(Me.Label46)
        Me.grp_customer.Controls.Add(Me.lbl_phone)
        Me.grp_customer.Controls.Add(Me.Label47)
        Me.grp_customer.Controls.Add(Me.lbl_birthday)
        Me.grp_customer.Controls.Add(Me.cmb_day)
        Me.grp_customer.Controls.Add(Me.txt_cust_customer_cd)
        Me.grp_customer.Controls.Add(Me.cmb_month)
        Me.grp_customer.Controls.Add(Me.txt_cust_recognition)
        Me.grp_customer.Controls.Add(Me.cmb_year)
        Me.grp_customer.Controls.Add(Me.txt_cust_name)
        Me.grp_customer.Controls.Add(Me.Label48)
        Me.grp_customer.Controls.Add(Me.txt_cust_address1)
        Me.grp_customer.Controls.Add(Me.Label49)
        Me.grp_customer.Controls.Add(Me.txt_cust_address2)
        Me.grp_customer.Controls.Add(Me.Label50)
        Me.grp_customer.Controls.Add(Me.Label51)
        Me.grp_customer.Controls.Add(Me.Label52)
        Me.grp_customer.Controls.Add(Me.Label53)
        Me.grp_customer.Controls.Add(Me.cmb_sex)
        Me.grp_customer.Controls.Add(Me.Label54)
        Me.grp_customer.Controls.Add(Me.Label55)
        Me.grp_customer.Controls.Add(Me.txt_customer_memo)
        Me.grp_customer.Controls.Add(Me.lbl_kind)
        Me.grp_customer.Controls.Add(Me.lbl_fax)
        Me.grp_customer.Controls.Add(Me.lbl_sex)
        Me.grp_customer.Controls.Add(Me.lbl_mobile)
        Me.grp_customer.Location = New System.Drawing.Point(9, 31)
        Me.grp_customer.Name = "grp_customer"
        Me.grp_customer.Size = New System.Drawing.Size(481, 337)
        Me.grp_customer.TabIndex = 10
        Me.grp_customer.TabStop = False
        Me.grp_customer.Text = "顧客基本情報"
        '
        'cmb_attribute2
        '
        Me.cmb_attribute2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmb_attribute2.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cmb_attribute2.Items.AddRange(New Object() {"", "○"})
        Me.cmb_attribute2.Location = New System.Drawing.Point(233, 255)
        Me.cmb_attribute2.Name = "cmb_attribute2"
        Me.cmb_attribute2.Size = New System.Drawing.Size(64, 23)
        Me.cmb_attribute2.TabIndex = 256
        '
        'lbl_attribute2
        '
        Me.lbl_attribute2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_attribute2.Font = New System.Drawing.Font("MS UI Gothic", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lbl_attribute2.Location = New System.Drawing.Point(151, 255)
        Me.lbl_attribute2.Name = "lbl_attribute2"
        Me.lbl_attribute2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbl_attribute2.Size = New System.Drawing.Size(81, 23)
        Me.lbl_attribute2.TabIndex = 257
        Me.lbl_attribute2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'cmb_attribute1
        '
        Me.cmb_attribute1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmb_attribute1.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cmb_attribute1.Items.AddRange(New Object() {"", "○"})
        Me.cmb_attribute1.Location = New System.Drawing.Point(87, 254)
        Me.cmb_attribute1.Name = "cmb_attribute1"
        Me.cmb_attribute1.Size = New System.Drawing.Size(64, 23)
        Me.cmb_attribute1.TabIndex = 254
        '
        'lbl_attribute1
        '
        Me.lbl_attribute1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_attribute1.Font = New System.Drawing.Font("MS UI Gothic", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lbl_attribute1.Location = New System.Drawing.Point(6, 254)
        Me.lbl_attribute1.Name = "lbl_attribute1"
        Me.lbl_attribute1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbl_attribute1.Size = New System.Drawing.Size(81, 23)
        Me.lbl_attribute1.TabIndex = 255
        Me.lbl_attribute1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'cmb_cus_salesman
        '
        Me.cmb_cus_salesman.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmb_cus_salesman.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cmb_cus_salesman.Items.AddRange(New Object() {"担当者1", "担当者2", "担当者3", "担当者4", "担当者5", "担当者6", "担当者7", "担当者8", "担当者9", "担当者10", "担当者11", "担当者12"})
        Me.cmb_cus_salesman.Location = New System.Drawing.Point(322, 231)
        Me.cmb_cus_salesman.Name = "cmb_cus_salesman"
        Me.cmb_cus_salesman.Size = New System.Drawing.Size(153, 24)
        Me.cmb_cus_salesman.TabIndex = 252
        '
        'Label5
        '
        Me.Label5.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label5.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label5.ForeColor = System.Drawing.Color.Black
        Me.Label5.Location = New System.Drawing.Point(241, 232)
        Me.Label5.Name = "Label5"
        Me.Label5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label5.Size = New System.Drawing.Size(81, 23)
        Me.Label5.TabIndex = 253
        Me.Label5.Text = "担当者"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'cmb_attribute
        '
        Me.cmb_attribute.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmb_attribute.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cmb_attribute.Items.AddRange(New Object() {"", "○"})
        Me.cmb_attribute.Location = New System.Drawing.Point(411, 254)
        Me.cmb_attribute.Name = "cmb_attribute"
        Me.cmb_attribute.Size = New System.Drawing.Size(64, 24)
        Me.cmb_attribute.TabIndex = 30
        '
        'cmb_cus_rank
        '
        Me.cmb_cus_rank.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmb_cus_rank.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cmb_cus_rank.Items.AddRange(New Object() {""})
        Me.cmb_cus_rank.Location = New System.Drawing.Point(87, 231)
        Me.cmb_cus_rank.Name = "cmb_cus_rank"
        Me.cmb_cus_rank.Size = New System.Drawing.Size(154, 24)
        Me.cmb_cus_rank.TabIndex = 29
        '
        'lbl_attribute
        '
        Me.lbl_attribute.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_attribute.Location = New System.Drawing.Point(298, 255)
        Me.lbl_attribute.Name = "lbl_attribute"
        Me.lbl_attribute.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbl_attribute.Size = New System.Drawing.Size(113, 23)
        Me.lbl_attribute.TabIndex = 237
        Me.lbl_attribute.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_rank
        '
        Me.lbl_rank.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_rank.Location = New System.Drawing.Point(6, 231)
        Me.lbl_rank.Name = "lbl_rank"
        Me.lbl_rank.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbl_rank.Size = New System.Drawing.Size(81, 23)
        Me.lbl_rank.TabIndex = 236
        Me.lbl_rank.Text = "ランク"
        Me.lbl_rank.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_recognition
        '
        Me.lbl_recognition.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_recognition.Location = New System.Drawing.Point(239, 24)
        Me.lbl_recognition.Name = "lbl_recognition"
        Me.lbl_recognition.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbl_recognition.Size = New System.Drawing.Size(82, 23)
        Me.lbl_recognition.TabIndex = 188
        Me.lbl_recognition.Text = "顧客認識番号"
        Me.lbl_recognition.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_zip
        '
        Me.lbl_zip.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_zip.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lbl_zip.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lbl_zip.Location = New System.Drawing.Point(6, 70)
        Me.lbl_zip.Name = "lbl_zip"
        Me.lbl_zip.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbl_zip.Size = New System.Drawing.Size(81, 23)
        Me.lbl_zip.TabIndex = 194
        Me.lbl_zip.Text = "郵便番号"
        Me.lbl_zip.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'cmb_kind
        '
        Me.cmb_kind.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmb_kind.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cmb_kind.Items.AddRange(New Object() {"", "法人", "個人"})
        Me.cmb_kind.Location = New System.Drawing.Point(397, 208)
        Me.cmb_kind.Name = "cmb_kind"
        Me.cmb_kind.Size = New System.Drawing.Size(77, 24)
        Me.cmb_kind.TabIndex = 28
        '
        'lbl_customer_cd
        '
        Me.lbl_customer_cd.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_customer_cd.Location = New System.Drawing.Point(6, 24)
        Me.lbl_customer_cd.Name = "lbl_customer_cd"
        Me.lbl_customer_cd.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbl_customer_cd.Size = New System.Drawing.Size(81, 23)
        Me.lbl_customer_cd.TabIndex = 186
        Me.lbl_customer_cd.Text = "顧客コード"
        Me.lbl_customer_cd.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_mail
        '
        Me.lbl_mail.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_mail.Location = New System.Drawing.Point(6, 185)
        Me.lbl_mail.Name = "lbl_mail"
        Me.lbl_mail.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbl_mail.Size = New System.Drawing.Size(81, 23)
        Me.lbl_mail.TabIndex = 229
        Me.lbl_mail.Text = "メールアドレス"
        Me.lbl_mail.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_name
        '
        Me.lbl_name.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_name.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lbl_name.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lbl_name.Location = New System.Drawing.Point(6, 47)
        Me.lbl_name.Name = "lbl_name"
        Me.lbl_name.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbl_name.Size = New System.Drawing.Size(81, 23)
        Me.lbl_name.TabIndex = 189
        Me.lbl_name.Text = "氏名"
        Me.lbl_name.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_name_kana
        '
        Me.lbl_name_kana.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_name_kana.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lbl_name_kana.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lbl_name_kana.Location = New System.Drawing.Point(239, 47)
        Me.lbl_name_kana.Name = "lbl_name_kana"
        Me.lbl_name_kana.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbl_name_kana.Size = New System.Drawing.Size(82, 23)
        Me.lbl_name_kana.TabIndex = 192
        Me.lbl_name_kana.Text = "カナ"
        Me.lbl_name_kana.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label44
        '
        Me.Label44.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label44.Location = New System.Drawing.Point(239, 185)
        Me.Label44.Name = "Label44"
        Me.Label44.Size = New System.Drawing.Size(22, 23)
        Me.Label44.TabIndex = 225
        Me.Label44.Text = "@"
        Me.Label44.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_address
        '
        Me.lbl_address.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_address.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lbl_address.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lbl_address.Location = New System.Drawing.Point(6, 93)
        Me.lbl_address.Name = "lbl_address"
        Me.lbl_address.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbl_address.Size = New System.Drawing.Size(81, 23)
        Me.lbl_address.TabIndex = 196
        Me.lbl_address.Text = "顧客住所"
        Me.lbl_address.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label45
        '
        Me.Label45.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label45.Location = New System.Drawing.Point(281, 208)
        Me.Label45.Name = "Label45"
        Me.Label45.Size = New System.Drawing.Size(22, 23)
        Me.Label45.TabIndex = 224
        Me.Label45.Text = "日"
        Me.Label45.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_address2
        '
        Me.lbl_address2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_address2.Font = New System.Drawing.Font("MS UI Gothic", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lbl_address2.Location = New System.Drawing.Point(6, 116)
        Me.lbl_address2.Name = "lbl_address2"
        Me.lbl_address2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbl_address2.Size = New System.Drawing.Size(81, 23)
        Me.lbl_address2.TabIndex = 197
        Me.lbl_address2.Text = "(マンション名など)"
        Me.lbl_address2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label46
        '
        Me.Label46.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label46.Location = New System.Drawing.Point(219, 208)
        Me.Label46.Name = "Label46"
        Me.Label46.Size = New System.Drawing.Size(22, 23)
        Me.Label46.TabIndex = 223
        Me.Label46.Text = "月"
        Me.Label46.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_phone
        '
        Me.lbl_phone.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_phone.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lbl_phone.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lbl_phone.Location = New System.Drawing.Point(6, 139)
        Me.lbl_phone.Name = "lbl_phone"
        Me.lbl_phone.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbl_phone.Size = New System.Drawing.Size(81, 23)
        Me.lbl_phone.TabIndex = 199
        Me.lbl_phone.Text = "電話番号1"
        Me.lbl_phone.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label47
        '
        Me.Label47.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label47.Location = New System.Drawing.Point(151, 208)
        Me.Label47.Name = "Label47"
        Me.Label47.Size = New System.Drawing.Size(22, 23)
        Me.Label47.TabIndex = 222
        Me.Label47.Text = "年"
        Me.Label47.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_birthday
        '
        Me.lbl_birthday.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_birthday.Location = New System.Drawing.Point(6, 208)
        Me.lbl_birthday.Name = "lbl_birthday"
        Me.lbl_birthday.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbl_birthday.Size = New System.Drawing.Size(81, 23)
        Me.lbl_birthday.TabIndex = 206
        Me.lbl_birthday.Text = "生年月日"
        Me.lbl_birthday.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'cmb_day
        '
        Me.cmb_day.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmb_day.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cmb_day.Items.AddRange(New Object() {"", "01", "02", "03", "04", "05", "06", "07", "08", "09", "10", "11", "12", "13", "14", "15", "16", "17", "18", "19", "20", "21", "22", "23", "24", "25", "26", "27", "28", "29", "30", "31"})
        Me.cmb_day.Location = New System.Drawing.Point(241, 208)
        Me.cmb_day.Name = "cmb_day"
        Me.cmb_day.Size = New System.Drawing.Size(39, 24)
        Me.cmb_day.TabIndex = 26
        '
        'txt_cust_customer_cd
        '
        Me.txt_cust_customer_cd.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt_cust_customer_cd.Enabled = False
        Me.txt_cust_customer_cd.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txt_cust_customer_cd.Location = New System.Drawing.Point(87, 24)
        Me.txt_cust_customer_cd.MaxLength = 100
        Me.txt_cust_customer_cd.Name = "txt_cust_customer_cd"
        Me.txt_cust_customer_cd.ReadOnly = True
        Me.txt_cust_customer_cd.Size = New System.Drawing.Size(152, 23)
        Me.txt_cust_customer_cd.TabIndex = 4
        '
        'cmb_month
        '
        Me.cmb_month.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmb_month.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cmb_month.Items.AddRange(New Object() {"", "01", "02", "03", "04", "05", "06", "07", "08", "09", "10", "11", "12"})
        Me.cmb_month.Location = New System.Drawing.Point(173, 208)
        Me.cmb_month.Name = "cmb_month"
        Me.cmb_month.Size = New System.Drawing.Size(45, 24)
        Me.cmb_month.TabIndex = 25
        '
        'txt_cust_recognition
        '
        Me.txt_cust_recognition.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt_cust_recognition.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txt_cust_recognition.Location = New System.Drawing.Point(321, 24)
        Me.txt_cust_recognition.MaxLength = 25
        Me.txt_cust_recognition.Name = "txt_cust_recognition"
        Me.txt_cust_recognition.Size = New System.Drawing.Size(154, 23)
        Me.txt_cust_recognition.TabIndex = 5
        '
        'cmb_year
        '
        Me.cmb_year.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmb_year.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cmb_year.Items.AddRange(New Object() {"1900", "1901", "1902", "1903", "1904", "1905", "1906", "1907", "1908", "1909", "1910", "1911", "1912", "1913", "1914", "1915", "1916", "1917", "1918", "1919", "1920", "1921", "1922", "1923", "1924", "1925", "1926", "1927", "1928", "1929", "1930", "1931", "1932", "1933", "1934", "1935", "1936", "1937", "1938", "1939", "1940", "1941", "1942", "1943", "1944", "1945", "1946", "1947", "1948", "1949", "1950", "1951", "1952", "1953", "1954", "1955", "1956", "1957", "1958", "1959", "1960", "1961", "1962", "1963", "1964", "1965", "1966", "1967", "1968", "1969", "1970", "1971", "1972", "1973", "1974", "1975", "1976", "1977", "1978", "1979", "1980", "1981", "1982", "1983", "1984", "1985", "1986", "1987", "1988", "1989", "1990", "1991", "1992", "1993", "1994", "1995", "1996", "1997", "1998", "1999", "2000", "2001", "2002", "2003", "2004", "2005", "2006", "2007"})
        Me.cmb_year.Location = New System.Drawing.Point(87, 208)
        Me.cmb_year.Name = "cmb_year"
        Me.cmb_year.Size = New System.Drawing.Size(63, 24)
        Me.cmb_year.TabIndex = 24
        '
        'txt_cust_name
        '
        Me.txt_cust_name.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt_cust_name.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txt_cust_name.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.txt_cust_name.Location = New System.Drawing.Point(87, 47)
        Me.txt_cust_name.MaxLength = 40
        Me.txt_cust_name.Name = "txt_cust_name"
        Me.txt_cust_name.Size = New System.Drawing.Size(152, 23)
        Me.txt_cust_name.TabIndex = 6
        '
        'Label48
        '
        Me.Label48.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label48.Location = New System.Drawing.Point(188, 162)
        Me.Label48.Name = "Label48"
        Me.Label48.Size = New System.Drawing.Size(13, 23)
        Me.Label48.TabIndex = 217
        Me.Label48.Text = "-"
        Me.Label48.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txt_cust_address1
        '
        Me.txt_cust_address1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt_cust_address1.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txt_cust_address1.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.txt_cust_address1.Location = New System.Drawing.Point(87, 93)
        Me.txt_cust_address1.MaxLength = 300
        Me.txt_cust_address1.Name = "txt_cust_address1"
        Me.txt_cust_address1.Size = New System.Drawing.Size(388, 23)
        Me.txt_cust_address1.TabIndex = 11
        '
        'Label49
        '
        Me.Label49.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label49.Location = New System.Drawing.Point(135, 162)
        Me.Label49.Name = "Label49"
        Me.Label49.Size = New System.Drawing.Size(13, 23)
        Me.Label49.TabIndex = 216
        Me.Label49.Text = "-"
        Me.Label49.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txt_cust_address2
        '
        Me.txt_cust_address2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt_cust_address2.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txt_cust_address2.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.txt_cust_address2.Location = New System.Drawing.Point(87, 116)
        Me.txt_cust_address2.MaxLength = 150
        Me.txt_cust_address2.Name = "txt_cust_address2"
        Me.txt_cust_address2.Size = New System.Drawing.Size(388, 23)
        Me.txt_cust_address2.TabIndex = 12
        '
        'Label50
        '
        Me.Label50.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label50.Location = New System.Drawing.Point(422, 139)
        Me.Label50.Name = "Label50"
        Me.Label50.Size = New System.Drawing.Size(13, 23)
        Me.Label50.TabIndex = 215
        Me.Label50.Text = "-"
        Me.Label50.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label51
        '
        Me.Label51.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label51.Location = New System.Drawing.Point(146, 70)
        Me.Label51.Name = "Label51"
        Me.Label51.Size = New System.Drawing.Size(18, 23)
        Me.Label51.TabIndex = 211
        Me.Label51.Text = "-"
        Me.Label51.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label52
        '
        Me.Label52.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label52.Location = New System.Drawing.Point(369, 139)
        Me.Label52.Name = "Label52"
        Me.Label52.Size = New System.Drawing.Size(13, 23)
        Me.Label52.TabIndex = 214
        Me.Label52.Text = "-"
        Me.Label52.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label53
        '
        Me.Label53.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label53.Location = New System.Drawing.Point(135, 139)
        Me.Label53.Name = "Label53"
        Me.Label53.Size = New System.Drawing.Size(13, 23)
        Me.Label53.TabIndex = 212
        Me.Label53.Text = "-"
        Me.Label53.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'cmb_sex
        '
        Me.cmb_sex.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmb_sex.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cmb_sex.Items.AddRange(New Object() {"", "男", "女"})
        Me.cmb_sex.Location = New System.Drawing.Point(322, 162)
        Me.cmb_sex.Name = "cmb_sex"
        Me.cmb_sex.Size = New System.Drawing.Size(43, 24)
        Me.cmb_sex.TabIndex = 27
        '
        'Label54
        '
        Me.Label54.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label54.Location = New System.Drawing.Point(188, 139)
        Me.Label54.Name = "Label54"
        Me.Label54.Size = New System.Drawing.Size(13, 23)
        Me.Label54.TabIndex = 213
        Me.Label54.Text = "-"
        Me.Label54.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label55
        '
        Me.Label55.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label55.Location = New System.Drawing.Point(6, 277)
        Me.Label55.Name = "Label55"
        Me.Label55.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label55.Size = New System.Drawing.Size(81, 46)
        Me.Label55.TabIndex = 227
        Me.Label55.Text = "メモ" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "(200文字)"
        Me.Label55.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txt_customer_memo
        '
        Me.txt_customer_memo.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt_customer_memo.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txt_customer_memo.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.txt_customer_memo.Location = New System.Drawing.Point(87, 278)
        Me.txt_customer_memo.MaxLength = 200
        Me.txt_customer_memo.Multiline = True
        Me.txt_customer_memo.Name = "txt_customer_memo"
        Me.txt_customer_memo.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txt_customer_memo.Size = New System.Drawing.Size(388, 45)
        Me.txt_customer_memo.TabIndex = 31
        '
        'lbl_kind
        '
        Me.lbl_kind.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_kind.Location = New System.Drawing.Point(303, 208)
        Me.lbl_kind.Name = "lbl_kind"
        Me.lbl_kind.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbl_kind.Size = New System.Drawing.Size(93, 23)
        Me.lbl_kind.TabIndex = 209
        Me.lbl_kind.Text = "個人法人種別"
        Me.lbl_kind.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_fax
        '
        Me.lbl_fax.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_fax.Location = New System.Drawing.Point(6, 162)
        Me.lbl_fax.Name = "lbl_fax"
        Me.lbl_fax.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbl_fax.Size = New System.Drawing.Size(81, 23)
        Me.lbl_fax.TabIndex = 201
        Me.lbl_fax.Text = "FAX"
        Me.lbl_fax.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_sex
        '
        Me.lbl_sex.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_sex.Location = New System.Drawing.Point(241, 162)
        Me.lbl_sex.Name = "lbl_sex"
        Me.lbl_sex.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbl_sex.Size = New System.Drawing.Size(81, 23)
        Me.lbl_sex.TabIndex = 208
        Me.lbl_sex.Text = "性別"
        Me.lbl_sex.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_mobile
        '
        Me.lbl_mobile.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_mobile.Font = New System.Drawing.Font("MS UI Gothic", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lbl_mobile.Location = New System.Drawing.Point(241, 139)
        Me.lbl_mobile.Name = "lbl_mobile"
        Me.lbl_mobile.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbl_mobile.Size = New System.Drawing.Size(80, 23)
        Me.lbl_mobile.TabIndex = 204
        Me.lbl_mobile.Text = "電話番号2"
        Me.lbl_mobile.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'btn_cancel
        '
        Me.btn_cancel.BackColor = System.Drawing.Color.Gainsboro
        Me.btn_cancel.Location = New System.Drawing.Point(748, 590)
        Me.btn_cancel.Name = "btn_cancel"
        Me.btn_cancel.Size = New System.Drawing.Size(136, 32)
        Me.btn_cancel.TabIndex = 15
        Me.btn_cancel.Text = "キャンセル"
        Me.btn_cancel.UseVisualStyleBackColor = False
        '
        'btn_regist
        '
        Me.btn_regist.BackColor = System.Drawing.Color.Gainsboro
        Me.btn_regist.Location = New System.Drawing.Point(589, 590)
        Me.btn_regist.Name = "btn_regist"
        Me.btn_regist.Size = New System.Drawing.Size(136, 32)
        Me.btn_regist.TabIndex = 14
        Me.btn_regist.Text = "引合登録"
        Me.btn_regist.UseVisualStyleBackColor = False
        '
        'grp_inquiry
        '
        Me.grp_inquiry.BackColor = System.Drawing.Color.FromArgb(CType(CType(130, Byte), Integer), CType(CType(195, Byte), Integer), CType(CType(240, Byte), Integer))
        Me.grp_inquiry.Controls.Add(Me.cmb_construction_form)
        Me.grp_inquiry.Controls.Add(Me.Label62)
        Me.grp_inquiry.Controls.Add(Me.Label7)
        Me.grp_inquiry.Controls.Add(Me.Label8)
        Me.grp_inquiry.Controls.Add(Me.Label9)
        Me.grp_inquiry.Controls.Add(Me.cmb_reception_day)
        Me.grp_inquiry.Controls.Add(Me.cmb_reception_month)
        Me.grp_inquiry.Controls.Add(Me.cmb_reception_year)
        Me.grp_inquiry.Controls.Add(Me.Label2)
        Me.grp_inquiry.Controls.Add(Me.txt_inquiry_memo)
        Me.grp_inquiry.Controls.Add(Me.cmb_rank)
        Me.grp_inquiry.Controls.Add(Me.Label42)
        Me.grp_inquiry.Controls.Add(Me.cmb_inquiry_div)
        Me.grp_inquiry.Controls.Add(Me.Label41)
        Me.grp_inquiry.Controls.Add(Me.cmb_salesman)
        Me.grp_inquiry.Controls.Add(Me.Label40)
        Me.grp_inquiry.Controls.Add(Me.Label38)
        Me.grp_inquiry.Controls.Add(Me.cmb_receptionist)
        Me.grp_inquiry.Controls.Add(Me.Label37)
        Me.grp_inquiry.Location = New System.Drawing.Point(492, 374)
        Me.grp_inquiry.Name = "grp_inquiry"
        Me.grp_inquiry.Size = New System.Drawing.Size(468, 187)
        Me.grp_inquiry.TabIndex = 13
        Me.grp_inquiry.TabStop = False
        Me.grp_inquiry.Text = "引合情報"
        '
        'cmb_construction_form
        '
        Me.cmb_construction_form.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmb_construction_form.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cmb_construction_form.Items.AddRange(New Object() {"担当者1", "担当者2", "担当者3", "担当者4", "担当者5", "担当者6", "担当者7", "担当者8", "担当者9", "担当者10", "担当者11", "担当者12"})
        Me.cmb_construction_form.Location = New System.Drawing.Point(102, 64)
        Me.cmb_construction_form.Name = "cmb_construction_form"
        Me.cmb_construction_form.Size = New System.Drawing.Size(219, 24)
        Me.cmb_construction_form.TabIndex = 237
        '
        'Label62
        '
        Me.Label62.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label62.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label62.ForeColor = System.Drawing.Color.Blue
        Me.Label62.Location = New System.Drawing.Point(4, 65)
        Me.Label62.Name = "Label62"
        Me.Label62.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label62.Size = New System.Drawing.Size(98, 23)
        Me.Label62.TabIndex = 238
        Me.Label62.Text = "工事形態"
        Me.Label62.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label7
        '
        Me.Label7.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label7.Location = New System.Drawing.Point(296, 18)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(22, 23)
        Me.Label7.TabIndex = 234
        Me.Label7.Text = "日"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label8
        '
        Me.Label8.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label8.Location = New System.Drawing.Point(234, 18)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(22, 23)
        Me.Label8.TabIndex = 233
        Me.Label8.Text = "月"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label9
        '
        Me.Label9.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label9.Location = New System.Drawing.Point(166, 18)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(22, 23)
        Me.Label9.TabIndex = 232
        Me.Label9.Text = "年"
        Me.Label9.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'cmb_reception_day
        '
        Me.cmb_reception_day.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmb_reception_day.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cmb_reception_day.Items.AddRange(New Object() {"01", "02", "03", "04", "05", "06", "07", "08", "09", "10", "11", "12", "13", "14", "15", "16", "17", "18", "19", "20", "21", "22", "23", "24", "25", "26", "27", "28", "29", "30", "31"})
        Me.cmb_reception_day.Location = New System.Drawing.Point(256, 18)
        Me.cmb_reception_day.Name = "cmb_reception_day"
        Me.cmb_reception_day.Size = New System.Drawing.Size(39, 24)
        Me.cmb_reception_day.TabIndex = 2
        '
        'cmb_reception_month
        '
        Me.cmb_reception_month.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmb_reception_month.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cmb_reception_month.Items.AddRange(New Object() {"01", "02", "03", "04", "05", "06", "07", "08", "09", "10", "11", "12"})
        Me.cmb_reception_month.Location = New System.Drawing.Point(188, 18)
        Me.cmb_reception_month.Name = "cmb_reception_month"
        Me.cmb_reception_month.Size = New System.Drawing.Size(45, 24)
        Me.cmb_reception_month.TabIndex = 1
        '
        'cmb_reception_year
        '
        Me.cmb_reception_year.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmb_reception_year.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cmb_reception_year.Items.AddRange(New Object() {"1900", "1901", "1902", "1903", "1904", "1905", "1906", "1907", "1908", "1909", "1910", "1911", "1912", "1913", "1914", "1915", "1916", "1917", "1918", "1919", "1920", "1921", "1922", "1923", "1924", "1925", "1926", "1927", "1928", "1929", "1930", "1931", "1932", "1933", "1934", "1935", "1936", "1937", "1938", "1939", "1940", "1941", "1942", "1943", "1944", "1945", "1946", "1947", "1948", "1949", "1950", "1951", "1952", "1953", "1954", "1955", "1956", "1957", "1958", "1959", "1960", "1961", "1962", "1963", "1964", "1965", "1966", "1967", "1968", "1969", "1970", "1971", "1972", "1973", "1974", "1975", "1976", "1977", "1978", "1979", "1980", "1981", "1982", "1983", "1984", "1985", "1986", "1987", "1988", "1989", "1990", "1991", "1992", "1993", "1994", "1995", "1996", "1997", "1998", "1999", "2000", "2001", "2002", "2003", "2004", "2005", "2006", "2007"})
        Me.cmb_reception_year.Location = New System.Drawing.Point(102, 18)
        Me.cmb_reception_year.Name = "cmb_reception_year"
        Me.cmb_reception_year.Size = New System.Drawing.Size(63, 24)
        Me.cmb_reception_year.TabIndex = 0
        '
        'Label2
        '
        Me.Label2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label2.Location = New System.Drawing.Point(4, 134)
        Me.Label2.Name = "Label2"
        Me.Label2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label2.Size = New System.Drawing.Size(98, 45)
        Me.Label2.TabIndex = 228
        Me.Label2.Text = "メモ" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "(200文字)"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txt_inquiry_memo
        '
        Me.txt_inquiry_memo.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt_inquiry_memo.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txt_inquiry_memo.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.txt_inquiry_memo.Location = New System.Drawing.Point(102, 133)
        Me.txt_inquiry_memo.MaxLength = 200
        Me.txt_inquiry_memo.Multiline = True
        Me.txt_inquiry_memo.Name = "txt_inquiry_memo"
        Me.txt_inquiry_memo.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txt_inquiry_memo.Size = New System.Drawing.Size(357, 45)
        Me.txt_inquiry_memo.TabIndex = 7
        '
        'cmb_rank
        '
        Me.cmb_rank.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmb_rank.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cmb_rank.Location = New System.Drawing.Point(102, 111)
        Me.cmb_rank.Name = "cmb_rank"
        Me.cmb_rank.Size = New System.Drawing.Size(154, 24)
        Me.cmb_rank.TabIndex = 6
        '
        'Label42
        '
        Me.Label42.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label42.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label42.ForeColor = System.Drawing.Color.Blue
        Me.Label42.Location = New System.Drawing.Point(4, 111)
        Me.Label42.Name = "Label42"
        Me.Label42.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label42.Size = New System.Drawing.Size(98, 23)
        Me.Label42.TabIndex = 191
        Me.Label42.Text = "ランク"
        Me.Label42.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'cmb_inquiry_div
        '
        Me.cmb_inquiry_div.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmb_inquiry_div.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cmb_inquiry_div.Items.AddRange(New Object() {"電話", "DM", "来店", "チラシ"})
        Me.cmb_inquiry_div.Location = New System.Drawing.Point(102, 87)
        Me.cmb_inquiry_div.Name = "cmb_inquiry_div"
        Me.cmb_inquiry_div.Size = New System.Drawing.Size(219, 24)
        Me.cmb_inquiry_div.TabIndex = 5
        '
        'Label41
        '
        Me.Label41.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label41.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label41.ForeColor = System.Drawing.Color.Blue
        Me.Label41.Location = New System.Drawing.Point(4, 88)
        Me.Label41.Name = "Label41"
        Me.Label41.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label41.Size = New System.Drawing.Size(98, 23)
        Me.Label41.TabIndex = 162
        Me.Label41.Text = "引合区分"
        Me.Label41.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'cmb_salesman
        '
        Me.cmb_salesman.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmb_salesman.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cmb_salesman.Items.AddRange(New Object() {"担当者1", "担当者2", "担当者3", "担当者4", "担当者5", "担当者6", "担当者7", "担当者8", "担当者9", "担当者10", "担当者11", "担当者12"})
        Me.cmb_salesman.Location = New System.Drawing.Point(331, 41)
        Me.cmb_salesman.Name = "cmb_salesman"
        Me.cmb_salesman.Size = New System.Drawing.Size(130, 24)
        Me.cmb_salesman.TabIndex = 4
        '
        'Label40
        '
        Me.Label40.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label40.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label40.ForeColor = System.Drawing.Color.Blue
        Me.Label40.Location = New System.Drawing.Point(233, 42)
        Me.Label40.Name = "Label40"
        Me.Label40.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label40.Size = New System.Drawing.Size(98, 23)
        Me.Label40.TabIndex = 185
        Me.Label40.Text = "営業担当者"
        Me.Label40.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label38
        '
        Me.Label38.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label38.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label38.ForeColor = System.Drawing.Color.Blue
        Me.Label38.Location = New System.Drawing.Point(4, 19)
        Me.Label38.Name = "Label38"
        Me.Label38.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label38.Size = New System.Drawing.Size(98, 23)
        Me.Label38.TabIndex = 153
        Me.Label38.Text = "受付日"
        Me.Label38.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'cmb_receptionist
        '
        Me.cmb_receptionist.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmb_receptionist.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cmb_receptionist.Items.AddRange(New Object() {"担当者1", "担当者2", "担当者3", "担当者4", "担当者5", "担当者6", "担当者7", "担当者8", "担当者9", "担当者10", "担当者11", "担当者12"})
        Me.cmb_receptionist.Location = New System.Drawing.Point(102, 41)
        Me.cmb_receptionist.Name = "cmb_receptionist"
        Me.cmb_receptionist.Size = New System.Drawing.Size(130, 24)
        Me.cmb_receptionist.TabIndex = 3
        '
        'Label37
        '
        Me.Label37.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label37.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label37.ForeColor = System.Drawing.Color.Blue
        Me.Label37.Location = New System.Drawing.Point(4, 42)
        Me.Label37.Name = "Label37"
        Me.Label37.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label37.Size = New System.Drawing.Size(98, 23)
        Me.Label37.TabIndex = 152
        Me.Label37.Text = "受付担当者"
        Me.Label37.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'grp_house
        '
        Me.grp_house.BackColor = System.Drawing.Color.FromArgb(CType(CType(130, Byte), Integer), CType(CType(195, Byte), Integer), CType(CType(240, Byte), Integer))
        Me.grp_house.Controls.Add(Me.txt_common_id)
        Me.grp_house.Controls.Add(Me.Label22)
        Me.grp_house.Controls.Add(Me.txt_parking)
        Me.grp_house.Controls.Add(Me.Label57)
        Me.grp_house.Controls.Add(Me.txt_building_area)
        Me.grp_house.Controls.Add(Me.txt_land_area)
        Me.grp_house.Controls.Add(Me.cmb_building_unit)
        Me.grp_house.Controls.Add(Me.cmb_land_unit)
        Me.grp_house.Controls.Add(Me.Label58)
        Me.grp_house.Controls.Add(Me.Label59)
        Me.grp_house.Controls.Add(Me.cmb_layout)
        Me.grp_house.Controls.Add(Me.Label56)
        Me.grp_house.Controls.Add(Me.cmb_building_structure)
        Me.grp_house.Controls.Add(Me.cmb_maker)
        Me.grp_house.Controls.Add(Me.Label11)
        Me.grp_house.Controls.Add(Me.Label12)
        Me.grp_house.Controls.Add(Me.cmb_building_type)
        Me.grp_house.Controls.Add(Me.cmb_Possession)
        Me.grp_house.Controls.Add(Me.Label13)
        Me.grp_house.Controls.Add(Me.Label39)
        Me.grp_house.Controls.Add(Me.txt_house_fax_bottom)
        Me.grp_house.Controls.Add(Me.txt_house_fax_middle)
        Me.grp_house.Controls.Add(Me.txt_house_fax_top)
        Me.grp_house.Controls.Add(Me.txt_house_phone_bottom)
        Me.grp_house.Controls.Add(Me.txt_house_phone_middle)
        Me.grp_house.Controls.Add(Me.txt_house_phone_top)
        Me.grp_house.Controls.Add(Me.txt_house_zip_bottom)
        Me.grp_house.Controls.Add(Me.txt_house_zip_top)
        Me.grp_house.Controls.Add(Me.txt_house_cd)
        Me.grp_house.Controls.Add(Me.Label43)
        Me.grp_house.Controls.Add(Me.txt_house_memo)
        Me.grp_house.Controls.Add(Me.cmb_fiscal_year)
        Me.grp_house.Controls.Add(Me.Label36)
        Me.grp_house.Controls.Add(Me.Label34)
        Me.grp_house.Controls.Add(Me.Label35)
        Me.grp_house.Controls.Add(Me.Label33)
        Me.grp_house.Controls.Add(Me.Label31)
        Me.grp_house.Controls.Add(Me.Label32)
        Me.grp_house.Controls.Add(Me.Label30)
        Me.grp_house.Controls.Add(Me.txt_house_address2)
        Me.grp_house.Controls.Add(Me.txt_house_address1)
        Me.grp_house.Controls.Add(Me.Label28)
        Me.grp_house.Controls.Add(Me.Label29)
        Me.grp_house.Controls.Add(Me.Label26)
        Me.grp_house.Controls.Add(Me.Label27)
        Me.grp_house.Controls.Add(Me.txt_house_name)
        Me.grp_house.Controls.Add(Me.Label25)
        Me.grp_house.Location = New System.Drawing.Point(492, 31)
        Me.grp_house.Name = "grp_house"
        Me.grp_house.Size = New System.Drawing.Size(468, 337)
        Me.grp_house.TabIndex = 11
        Me.grp_house.TabStop = False
        Me.grp_house.Text = "物件基本情報"
        '
        'Label57
        '
        Me.Label57.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label57.Location = New System.Drawing.Point(281, 138)
        Me.Label57.Name = "Label57"
        Me.Label57.Size = New System.Drawing.Size(97, 24)
        Me.Label57.TabIndex = 326
        Me.Label57.Text = "駐車場台数"
        Me.Label57.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'cmb_building_unit
        '
        Me.cmb_building_unit.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmb_building_unit.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cmb_building_unit.Items.AddRange(New Object() {"㎡", "坪"})
        Me.cmb_building_unit.Location = New System.Drawing.Point(397, 233)
        Me.cmb_building_unit.Name = "cmb_building_unit"
        Me.cmb_building_unit.Size = New System.Drawing.Size(60, 24)
        Me.cmb_building_unit.TabIndex = 22
        '
        'cmb_land_unit
        '
        Me.cmb_land_unit.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmb_land_unit.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cmb_land_unit.Items.AddRange(New Object() {"㎡", "坪"})
        Me.cmb_land_unit.Location = New System.Drawing.Point(171, 233)
        Me.cmb_land_unit.Name = "cmb_land_unit"
        Me.cmb_land_unit.Size = New System.Drawing.Size(54, 24)
        Me.cmb_land_unit.TabIndex = 20
        '
        'Label58
        '
        Me.Label58.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label58.Location = New System.Drawing.Point(226, 234)
        Me.Label58.Name = "Label58"
        Me.Label58.Size = New System.Drawing.Size(101, 23)
        Me.Label58.TabIndex = 325
        Me.Label58.Text = "建築面積"
        Me.Label58.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label59
        '
        Me.Label59.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label59.Location = New System.Drawing.Point(4, 233)
        Me.Label59.Name = "Label59"
        Me.Label59.Size = New System.Drawing.Size(97, 24)
        Me.Label59.TabIndex = 324
        Me.Label59.Text = "土地面積"
        Me.Label59.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'cmb_layout
        '
        Me.cmb_layout.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmb_layout.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cmb_layout.Location = New System.Drawing.Point(326, 210)
        Me.cmb_layout.Name = "cmb_layout"
        Me.cmb_layout.Size = New System.Drawing.Size(131, 24)
        Me.cmb_layout.TabIndex = 18
        '
        'Label56
        '
        Me.Label56.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label56.Location = New System.Drawing.Point(226, 210)
        Me.Label56.Name = "Label56"
        Me.Label56.Size = New System.Drawing.Size(102, 24)
        Me.Label56.TabIndex = 317
        Me.Label56.Text = "間取り"
        Me.Label56.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'cmb_building_structure
        '
        Me.cmb_building_structure.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmb_building_structure.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cmb_building_structure.Location = New System.Drawing.Point(326, 186)
        Me.cmb_building_structure.Name = "cmb_building_structure"
        Me.cmb_building_structure.Size = New System.Drawing.Size(131, 24)
        Me.cmb_building_structure.TabIndex = 16
        '
        'cmb_maker
        '
        Me.cmb_maker.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmb_maker.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cmb_maker.Location = New System.Drawing.Point(100, 186)
        Me.cmb_maker.Name = "cmb_maker"
        Me.cmb_maker.Size = New System.Drawing.Size(125, 24)
        Me.cmb_maker.TabIndex = 15
        '
        'Label11
        '
        Me.Label11.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label11.Location = New System.Drawing.Point(226, 186)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(102, 24)
        Me.Label11.TabIndex = 315
        Me.Label11.Text = "建築構造"
        Me.Label11.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label12
        '
        Me.Label12.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label12.Location = New System.Drawing.Point(4, 186)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(97, 24)
        Me.Label12.TabIndex = 314
        Me.Label12.Text = "ハウスメーカー"
        Me.Label12.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'cmb_building_type
        '
        Me.cmb_building_type.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmb_building_type.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cmb_building_type.Location = New System.Drawing.Point(326, 162)
        Me.cmb_building_type.Name = "cmb_building_type"
        Me.cmb_building_type.Size = New System.Drawing.Size(131, 24)
        Me.cmb_building_type.TabIndex = 14
        '
        'cmb_Possession
        '
        Me.cmb_Possession.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmb_Possession.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cmb_Possession.Location = New System.Drawing.Point(100, 162)
        Me.cmb_Possession.Name = "cmb_Possession"
        Me.cmb_Possession.Size = New System.Drawing.Size(125, 24)
        Me.cmb_Possession.TabIndex = 13
        '
        'Label13
        '
        Me.Label13.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label13.Location = New System.Drawing.Point(226, 162)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(102, 24)
        Me.Label13.TabIndex = 313
        Me.Label13.Text = "建築形態"
        Me.Label13.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label39
        '
        Me.Label39.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label39.Location = New System.Drawing.Point(4, 162)
        Me.Label39.Name = "Label39"
        Me.Label39.Size = New System.Drawing.Size(97, 24)
        Me.Label39.TabIndex = 312
        Me.Label39.Text = "所有形態"
        Me.Label39.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txt_house_cd
        '
        Me.txt_house_cd.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt_house_cd.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txt_house_cd.Location = New System.Drawing.Point(346, 116)
        Me.txt_house_cd.Name = "txt_house_cd"
        Me.txt_house_cd.Size = New System.Drawing.Size(77, 23)
        Me.txt_house_cd.TabIndex = 205
        Me.txt_house_cd.Visible = False
        '
        'Label43
        '
        Me.Label43.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label43.Location = New System.Drawing.Point(4, 281)
        Me.Label43.Name = "Label43"
        Me.Label43.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label43.Size = New System.Drawing.Size(97, 45)
        Me.Label43.TabIndex = 204
        Me.Label43.Text = "メモ" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "(200文字)"
        Me.Label43.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txt_house_memo
        '
        Me.txt_house_memo.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt_house_memo.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txt_house_memo.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.txt_house_memo.Location = New System.Drawing.Point(101, 281)
        Me.txt_house_memo.MaxLength = 200
        Me.txt_house_memo.Multiline = True
        Me.txt_house_memo.Name = "txt_house_memo"
        Me.txt_house_memo.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txt_house_memo.Size = New System.Drawing.Size(356, 45)
        Me.txt_house_memo.TabIndex = 24
        '
        'cmb_fiscal_year
        '
        Me.cmb_fiscal_year.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmb_fiscal_year.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cmb_fiscal_year.Items.AddRange(New Object() {"1900", "1901", "1902", "1903", "1904", "1905", "1906", "1907", "1908", "1909", "1910", "1911", "1912", "1913", "1914", "1915", "1916", "1917", "1918", "1919", "1920", "1921", "1922", "1923", "1924", "1925", "1926", "1927", "1928", "1929", "1930", "1931", "1932", "1933", "1934", "1935", "1936", "1937", "1938", "1939", "1940", "1941", "1942", "1943", "1944", "1945", "1946", "1947", "1948", "1949", "1950", "1951", "1952", "1953", "1954", "1955", "1956", "1957", "1958", "1959", "1960", "1961", "1962", "1963", "1964", "1965", "1966", "1967", "1968", "1969", "1970", "1971", "1972", "1973", "1974", "1975", "1976", "1977", "1978", "1979", "1980", "1981", "1982", "1983", "1984", "1985", "1986", "1987", "1988", "1989", "1990", "1991", "1992", "1993", "1994", "1995", "1996", "1997", "1998", "1999", "2000", "2001", "2002", "2003", "2004", "2005", "2006", "2007"})
        Me.cmb_fiscal_year.Location = New System.Drawing.Point(100, 209)
        Me.cmb_fiscal_year.Name = "cmb_fiscal_year"
        Me.cmb_fiscal_year.Size = New System.Drawing.Size(125, 24)
        Me.cmb_fiscal_year.TabIndex = 17
        '
        'Label36
        '
        Me.Label36.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label36.Location = New System.Drawing.Point(4, 210)
        Me.Label36.Name = "Label36"
        Me.Label36.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label36.Size = New System.Drawing.Size(97, 23)
        Me.Label36.TabIndex = 201
        Me.Label36.Text = "築年度"
        Me.Label36.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label34
        '
        Me.Label34.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label34.Location = New System.Drawing.Point(215, 139)
        Me.Label34.Name = "Label34"
        Me.Label34.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label34.Size = New System.Drawing.Size(18, 23)
        Me.Label34.TabIndex = 200
        Me.Label34.Text = "－"
        Me.Label34.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label35
        '
        Me.Label35.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label35.Location = New System.Drawing.Point(149, 139)
        Me.Label35.Name = "Label35"
        Me.Label35.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label35.Size = New System.Drawing.Size(18, 23)
        Me.Label35.TabIndex = 199
        Me.Label35.Text = "－"
        Me.Label35.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label33
        '
        Me.Label33.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label33.Location = New System.Drawing.Point(4, 139)
        Me.Label33.Name = "Label33"
        Me.Label33.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label33.Size = New System.Drawing.Size(97, 23)
        Me.Label33.TabIndex = 195
        Me.Label33.Text = "物件FAX"
        Me.Label33.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label31
        '
        Me.Label31.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label31.Location = New System.Drawing.Point(215, 116)
        Me.Label31.Name = "Label31"
        Me.Label31.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label31.Size = New System.Drawing.Size(18, 23)
        Me.Label31.TabIndex = 194
        Me.Label31.Text = "－"
        Me.Label31.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label32
        '
        Me.Label32.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label32.Location = New System.Drawing.Point(149, 116)
        Me.Label32.Name = "Label32"
        Me.Label32.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label32.Size = New System.Drawing.Size(18, 23)
        Me.Label32.TabIndex = 193
        Me.Label32.Text = "－"
        Me.Label32.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label30
        '
        Me.Label30.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label30.Location = New System.Drawing.Point(4, 116)
        Me.Label30.Name = "Label30"
        Me.Label30.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label30.Size = New System.Drawing.Size(97, 23)
        Me.Label30.TabIndex = 189
        Me.Label30.Text = "物件電話番号"
        Me.Label30.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txt_house_address2
        '
        Me.txt_house_address2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt_house_address2.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txt_house_address2.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.txt_house_address2.Location = New System.Drawing.Point(101, 93)
        Me.txt_house_address2.MaxLength = 150
        Me.txt_house_address2.Name = "txt_house_address2"
        Me.txt_house_address2.Size = New System.Drawing.Size(356, 23)
        Me.txt_house_address2.TabIndex = 6
        '
        'txt_house_address1
        '
        Me.txt_house_address1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt_house_address1.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txt_house_address1.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.txt_house_address1.Location = New System.Drawing.Point(101, 70)
        Me.txt_house_address1.MaxLength = 300
        Me.txt_house_address1.Name = "txt_house_address1"
        Me.txt_house_address1.Size = New System.Drawing.Size(356, 23)
        Me.txt_house_address1.TabIndex = 5
        '
        'Label28
        '
        Me.Label28.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label28.Location = New System.Drawing.Point(4, 93)
        Me.Label28.Name = "Label28"
        Me.Label28.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label28.Size = New System.Drawing.Size(97, 23)
        Me.Label28.TabIndex = 186
        Me.Label28.Text = "(マンション名など)"
        Me.Label28.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label29
        '
        Me.Label29.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label29.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label29.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label29.Location = New System.Drawing.Point(4, 70)
        Me.Label29.Name = "Label29"
        Me.Label29.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label29.Size = New System.Drawing.Size(97, 23)
        Me.Label29.TabIndex = 185
        Me.Label29.Text = "物件住所"
        Me.Label29.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label26
        '
        Me.Label26.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label26.Location = New System.Drawing.Point(149, 47)
        Me.Label26.Name = "Label26"
        Me.Label26.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label26.Size = New System.Drawing.Size(18, 23)
        Me.Label26.TabIndex = 184
        Me.Label26.Text = "－"
        Me.Label26.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label27
        '
        Me.Label27.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label27.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label27.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label27.Location = New System.Drawing.Point(4, 47)
        Me.Label27.Name = "Label27"
        Me.Label27.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label27.Size = New System.Drawing.Size(97, 23)
        Me.Label27.TabIndex = 180
        Me.Label27.Text = "郵便番号"
        Me.Label27.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txt_house_name
        '
        Me.txt_house_name.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt_house_name.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txt_house_name.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.txt_house_name.Location = New System.Drawing.Point(101, 24)
        Me.txt_house_name.MaxLength = 50
        Me.txt_house_name.Name = "txt_house_name"
        Me.txt_house_name.Size = New System.Drawing.Size(356, 23)
        Me.txt_house_name.TabIndex = 0
        '
        'Label25
        '
        Me.Label25.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label25.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label25.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label25.Location = New System.Drawing.Point(4, 24)
        Me.Label25.Name = "Label25"
        Me.Label25.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label25.Size = New System.Drawing.Size(97, 23)
        Me.Label25.TabIndex = 161
        Me.Label25.Text = "物件名"
        Me.Label25.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("MS UI Gothic", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label1.Location = New System.Drawing.Point(5, 7)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(142, 21)
        Me.Label1.TabIndex = 9
        Me.Label1.Text = "引合情報登録"
        '
        'Label22
        '
        Me.Label22.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label22.Location = New System.Drawing.Point(4, 257)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(97, 24)
        Me.Label22.TabIndex = 328
        Me.Label22.Text = "共通ID"
        Me.Label22.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txt_customer_code
        '
        Me.txt_customer_code.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt_customer_code.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txt_customer_code.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txt_customer_code.LmitType = LimitTextBox.num_LmitType.NUMERIC
        Me.txt_customer_code.Location = New System.Drawing.Point(410, 106)
        Me.txt_customer_code.Name = "txt_customer_code"
        Me.txt_customer_code.Size = New System.Drawing.Size(54, 23)
        Me.txt_customer_code.TabIndex = 242
        Me.txt_customer_code.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txt_customer_code.Visible = False
        '
        'txt_intr_customer_kana
        '
        Me.txt_intr_customer_kana.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt_intr_customer_kana.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txt_intr_customer_kana.ImeMode = System.Windows.Forms.ImeMode.Katakana
        Me.txt_intr_customer_kana.LmitType = LimitTextBox.num_LmitType.ZENKAKU_KANA
        Me.txt_intr_customer_kana.Location = New System.Drawing.Point(86, 38)
        Me.txt_intr_customer_kana.MaxLength = 40
        Me.txt_intr_customer_kana.Name = "txt_intr_customer_kana"
        Me.txt_intr_customer_kana.Size = New System.Drawing.Size(146, 23)
        Me.txt_intr_customer_kana.TabIndex = 21
        '
        'txt_introducer_cd
        '
        Me.txt_introducer_cd.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt_introducer_cd.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txt_introducer_cd.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txt_introducer_cd.LmitType = LimitTextBox.num_LmitType.NUMERIC
        Me.txt_introducer_cd.Location = New System.Drawing.Point(350, 107)
        Me.txt_introducer_cd.Name = "txt_introducer_cd"
        Me.txt_introducer_cd.Size = New System.Drawing.Size(54, 23)
        Me.txt_introducer_cd.TabIndex = 7
        Me.txt_introducer_cd.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txt_introducer_cd.Visible = False
        '
        'txt_intr_customer_cd
        '
        Me.txt_intr_customer_cd.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt_intr_customer_cd.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txt_intr_customer_cd.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txt_intr_customer_cd.LmitType = LimitTextBox.num_LmitType.NUMERIC
        Me.txt_intr_customer_cd.Location = New System.Drawing.Point(86, 61)
        Me.txt_intr_customer_cd.MaxLength = 9
        Me.txt_intr_customer_cd.Name = "txt_intr_customer_cd"
        Me.txt_intr_customer_cd.Size = New System.Drawing.Size(146, 23)
        Me.txt_intr_customer_cd.TabIndex = 4
        Me.txt_intr_customer_cd.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txt_intr_name_kana
        '
        Me.txt_intr_name_kana.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt_intr_name_kana.Enabled = False
        Me.txt_intr_name_kana.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txt_intr_name_kana.ImeMode = System.Windows.Forms.ImeMode.Katakana
        Me.txt_intr_name_kana.LmitType = LimitTextBox.num_LmitType.ZENKAKU_KANA
        Me.txt_intr_name_kana.Location = New System.Drawing.Point(320, 83)
        Me.txt_intr_name_kana.MaxLength = 40
        Me.txt_intr_name_kana.Name = "txt_intr_name_kana"
        Me.txt_intr_name_kana.Size = New System.Drawing.Size(154, 23)
        Me.txt_intr_name_kana.TabIndex = 7
        '
        'txt_intr_fax_bottom
        '
        Me.txt_intr_fax_bottom.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt_intr_fax_bottom.Enabled = False
        Me.txt_intr_fax_bottom.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txt_intr_fax_bottom.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txt_intr_fax_bottom.LmitType = LimitTextBox.num_LmitType.NUMERIC
        Me.txt_intr_fax_bottom.Location = New System.Drawing.Point(200, 199)
        Me.txt_intr_fax_bottom.MaxLength = 4
        Me.txt_intr_fax_bottom.Name = "txt_intr_fax_bottom"
        Me.txt_intr_fax_bottom.Size = New System.Drawing.Size(40, 23)
        Me.txt_intr_fax_bottom.TabIndex = 21
        Me.txt_intr_fax_bottom.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txt_intr_fax_middle
        '
        Me.txt_intr_fax_middle.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt_intr_fax_middle.Enabled = False
        Me.txt_intr_fax_middle.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txt_intr_fax_middle.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txt_intr_fax_middle.LmitType = LimitTextBox.num_LmitType.NUMERIC
        Me.txt_intr_fax_middle.Location = New System.Drawing.Point(147, 199)
        Me.txt_intr_fax_middle.MaxLength = 4
        Me.txt_intr_fax_middle.Name = "txt_intr_fax_middle"
        Me.txt_intr_fax_middle.Size = New System.Drawing.Size(40, 23)
        Me.txt_intr_fax_middle.TabIndex = 20
        Me.txt_intr_fax_middle.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txt_intr_fax_top
        '
        Me.txt_intr_fax_top.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt_intr_fax_top.Enabled = False
        Me.txt_intr_fax_top.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txt_intr_fax_top.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txt_intr_fax_top.LmitType = LimitTextBox.num_LmitType.NUMERIC
        Me.txt_intr_fax_top.Location = New System.Drawing.Point(86, 199)
        Me.txt_intr_fax_top.MaxLength = 5
        Me.txt_intr_fax_top.Name = "txt_intr_fax_top"
        Me.txt_intr_fax_top.Size = New System.Drawing.Size(48, 23)
        Me.txt_intr_fax_top.TabIndex = 19
        Me.txt_intr_fax_top.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txt_intr_mobile_bottom
        '
        Me.txt_intr_mobile_bottom.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt_intr_mobile_bottom.Enabled = False
        Me.txt_intr_mobile_bottom.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txt_intr_mobile_bottom.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txt_intr_mobile_bottom.LmitType = LimitTextBox.num_LmitType.NUMERIC
        Me.txt_intr_mobile_bottom.Location = New System.Drawing.Point(434, 176)
        Me.txt_intr_mobile_bottom.MaxLength = 4
        Me.txt_intr_mobile_bottom.Name = "txt_intr_mobile_bottom"
        Me.txt_intr_mobile_bottom.Size = New System.Drawing.Size(40, 23)
        Me.txt_intr_mobile_bottom.TabIndex = 18
        Me.txt_intr_mobile_bottom.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txt_intr_mobile_middle
        '
        Me.txt_intr_mobile_middle.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt_intr_mobile_middle.Enabled = False
        Me.txt_intr_mobile_middle.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txt_intr_mobile_middle.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txt_intr_mobile_middle.LmitType = LimitTextBox.num_LmitType.NUMERIC
        Me.txt_intr_mobile_middle.Location = New System.Drawing.Point(381, 176)
        Me.txt_intr_mobile_middle.MaxLength = 4
        Me.txt_intr_mobile_middle.Name = "txt_intr_mobile_middle"
        Me.txt_intr_mobile_middle.Size = New System.Drawing.Size(40, 23)
        Me.txt_intr_mobile_middle.TabIndex = 17
        Me.txt_intr_mobile_middle.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txt_intr_mobile_top
        '
        Me.txt_intr_mobile_top.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt_intr_mobile_top.Enabled = False
        Me.txt_intr_mobile_top.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txt_intr_mobile_top.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txt_intr_mobile_top.LmitType = LimitTextBox.num_LmitType.NUMERIC
        Me.txt_intr_mobile_top.Location = New System.Drawing.Point(320, 176)
        Me.txt_intr_mobile_top.MaxLength = 5
        Me.txt_intr_mobile_top.Name = "txt_intr_mobile_top"
        Me.txt_intr_mobile_top.Size = New System.Drawing.Size(48, 23)
        Me.txt_intr_mobile_top.TabIndex = 16
        Me.txt_intr_mobile_top.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txt_intr_phone_bottom
        '
        Me.txt_intr_phone_bottom.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt_intr_phone_bottom.Enabled = False
        Me.txt_intr_phone_bottom.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txt_intr_phone_bottom.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txt_intr_phone_bottom.LmitType = LimitTextBox.num_LmitType.NUMERIC
        Me.txt_intr_phone_bottom.Location = New System.Drawing.Point(200, 176)
        Me.txt_intr_phone_bottom.MaxLength = 4
        Me.txt_intr_phone_bottom.Name = "txt_intr_phone_bottom"
        Me.txt_intr_phone_bottom.Size = New System.Drawing.Size(40, 23)
        Me.txt_intr_phone_bottom.TabIndex = 15
        Me.txt_intr_phone_bottom.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txt_intr_phone_middle
        '
        Me.txt_intr_phone_middle.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt_intr_phone_middle.Enabled = False
        Me.txt_intr_phone_middle.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txt_intr_phone_middle.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txt_intr_phone_middle.LmitType = LimitTextBox.num_LmitType.NUMERIC
        Me.txt_intr_phone_middle.Location = New System.Drawing.Point(147, 176)
        Me.txt_intr_phone_middle.MaxLength = 4
        Me.txt_intr_phone_middle.Name = "txt_intr_phone_middle"
        Me.txt_intr_phone_middle.Size = New System.Drawing.Size(40, 23)
        Me.txt_intr_phone_middle.TabIndex = 14
        Me.txt_intr_phone_middle.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txt_intr_zip_bottom
        '
        Me.txt_intr_zip_bottom.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt_intr_zip_bottom.Enabled = False
        Me.txt_intr_zip_bottom.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txt_intr_zip_bottom.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txt_intr_zip_bottom.LmitType = LimitTextBox.num_LmitType.NUMERIC
        Me.txt_intr_zip_bottom.Location = New System.Drawing.Point(163, 107)
        Me.txt_intr_zip_bottom.MaxLength = 4
        Me.txt_intr_zip_bottom.Name = "txt_intr_zip_bottom"
        Me.txt_intr_zip_bottom.Size = New System.Drawing.Size(70, 23)
        Me.txt_intr_zip_bottom.TabIndex = 9
        Me.txt_intr_zip_bottom.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txt_intr_zip_top
        '
        Me.txt_intr_zip_top.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt_intr_zip_top.Enabled = False
        Me.txt_intr_zip_top.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txt_intr_zip_top.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txt_intr_zip_top.LmitType = LimitTextBox.num_LmitType.NUMERIC
        Me.txt_intr_zip_top.Location = New System.Drawing.Point(86, 107)
        Me.txt_intr_zip_top.MaxLength = 3
        Me.txt_intr_zip_top.Name = "txt_intr_zip_top"
        Me.txt_intr_zip_top.Size = New System.Drawing.Size(61, 23)
        Me.txt_intr_zip_top.TabIndex = 8
        Me.txt_intr_zip_top.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txt_intr_phone_top
        '
        Me.txt_intr_phone_top.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt_intr_phone_top.Enabled = False
        Me.txt_intr_phone_top.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txt_intr_phone_top.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txt_intr_phone_top.LmitType = LimitTextBox.num_LmitType.NUMERIC
        Me.txt_intr_phone_top.Location = New System.Drawing.Point(86, 176)
        Me.txt_intr_phone_top.MaxLength = 5
        Me.txt_intr_phone_top.Name = "txt_intr_phone_top"
        Me.txt_intr_phone_top.Size = New System.Drawing.Size(48, 23)
        Me.txt_intr_phone_top.TabIndex = 13
        Me.txt_intr_phone_top.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txt_cust_mail_bottom
        '
        Me.txt_cust_mail_bottom.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt_cust_mail_bottom.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txt_cust_mail_bottom.ImeMode = System.Windows.Forms.ImeMode.Alpha
        Me.txt_cust_mail_bottom.LmitType = LimitTextBox.num_LmitType.MAIL
        Me.txt_cust_mail_bottom.Location = New System.Drawing.Point(261, 185)
        Me.txt_cust_mail_bottom.MaxLength = 50
        Me.txt_cust_mail_bottom.Name = "txt_cust_mail_bottom"
        Me.txt_cust_mail_bottom.Size = New System.Drawing.Size(214, 23)
        Me.txt_cust_mail_bottom.TabIndex = 23
        '
        'txt_cust_mail_top
        '
        Me.txt_cust_mail_top.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt_cust_mail_top.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txt_cust_mail_top.ImeMode = System.Windows.Forms.ImeMode.Alpha
        Me.txt_cust_mail_top.LmitType = LimitTextBox.num_LmitType.MAIL
        Me.txt_cust_mail_top.Location = New System.Drawing.Point(87, 185)
        Me.txt_cust_mail_top.MaxLength = 50
        Me.txt_cust_mail_top.Name = "txt_cust_mail_top"
        Me.txt_cust_mail_top.Size = New System.Drawing.Size(152, 23)
        Me.txt_cust_mail_top.TabIndex = 22
        '
        'txt_cust_fax_bottom
        '
        Me.txt_cust_fax_bottom.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt_cust_fax_bottom.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txt_cust_fax_bottom.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txt_cust_fax_bottom.LmitType = LimitTextBox.num_LmitType.NUMERIC
        Me.txt_cust_fax_bottom.Location = New System.Drawing.Point(201, 162)
        Me.txt_cust_fax_bottom.MaxLength = 4
        Me.txt_cust_fax_bottom.Name = "txt_cust_fax_bottom"
        Me.txt_cust_fax_bottom.Size = New System.Drawing.Size(40, 23)
        Me.txt_cust_fax_bottom.TabIndex = 21
        Me.txt_cust_fax_bottom.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txt_cust_fax_middle
        '
        Me.txt_cust_fax_middle.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt_cust_fax_middle.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txt_cust_fax_middle.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txt_cust_fax_middle.LmitType = LimitTextBox.num_LmitType.NUMERIC
        Me.txt_cust_fax_middle.Location = New System.Drawing.Point(148, 162)
        Me.txt_cust_fax_middle.MaxLength = 4
        Me.txt_cust_fax_middle.Name = "txt_cust_fax_middle"
        Me.txt_cust_fax_middle.Size = New System.Drawing.Size(40, 23)
        Me.txt_cust_fax_middle.TabIndex = 20
        Me.txt_cust_fax_middle.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txt_cust_fax_top
        '
        Me.txt_cust_fax_top.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt_cust_fax_top.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txt_cust_fax_top.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txt_cust_fax_top.LmitType = LimitTextBox.num_LmitType.NUMERIC
        Me.txt_cust_fax_top.Location = New System.Drawing.Point(87, 162)
        Me.txt_cust_fax_top.MaxLength = 5
        Me.txt_cust_fax_top.Name = "txt_cust_fax_top"
        Me.txt_cust_fax_top.Size = New System.Drawing.Size(48, 23)
        Me.txt_cust_fax_top.TabIndex = 19
        Me.txt_cust_fax_top.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txt_cust_mobile_bottom
        '
        Me.txt_cust_mobile_bottom.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt_cust_mobile_bottom.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txt_cust_mobile_bottom.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txt_cust_mobile_bottom.LmitType = LimitTextBox.num_LmitType.NUMERIC
        Me.txt_cust_mobile_bottom.Location = New System.Drawing.Point(435, 139)
        Me.txt_cust_mobile_bottom.MaxLength = 4
        Me.txt_cust_mobile_bottom.Name = "txt_cust_mobile_bottom"
        Me.txt_cust_mobile_bottom.Size = New System.Drawing.Size(40, 23)
        Me.txt_cust_mobile_bottom.TabIndex = 18
        Me.txt_cust_mobile_bottom.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txt_cust_mobile_middle
        '
        Me.txt_cust_mobile_middle.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt_cust_mobile_middle.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txt_cust_mobile_middle.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txt_cust_mobile_middle.LmitType = LimitTextBox.num_LmitType.NUMERIC
        Me.txt_cust_mobile_middle.Location = New System.Drawing.Point(382, 139)
        Me.txt_cust_mobile_middle.MaxLength = 4
        Me.txt_cust_mobile_middle.Name = "txt_cust_mobile_middle"
        Me.txt_cust_mobile_middle.Size = New System.Drawing.Size(40, 23)
        Me.txt_cust_mobile_middle.TabIndex = 17
        Me.txt_cust_mobile_middle.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txt_cust_mobile_top
        '
        Me.txt_cust_mobile_top.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt_cust_mobile_top.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txt_cust_mobile_top.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txt_cust_mobile_top.LmitType = LimitTextBox.num_LmitType.NUMERIC
        Me.txt_cust_mobile_top.Location = New System.Drawing.Point(321, 139)
        Me.txt_cust_mobile_top.MaxLength = 5
        Me.txt_cust_mobile_top.Name = "txt_cust_mobile_top"
        Me.txt_cust_mobile_top.Size = New System.Drawing.Size(48, 23)
        Me.txt_cust_mobile_top.TabIndex = 16
        Me.txt_cust_mobile_top.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txt_cust_phone_bottom
        '
        Me.txt_cust_phone_bottom.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt_cust_phone_bottom.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txt_cust_phone_bottom.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txt_cust_phone_bottom.LmitType = LimitTextBox.num_LmitType.NUMERIC
        Me.txt_cust_phone_bottom.Location = New System.Drawing.Point(201, 139)
        Me.txt_cust_phone_bottom.MaxLength = 4
        Me.txt_cust_phone_bottom.Name = "txt_cust_phone_bottom"
        Me.txt_cust_phone_bottom.Size = New System.Drawing.Size(40, 23)
        Me.txt_cust_phone_bottom.TabIndex = 15
        Me.txt_cust_phone_bottom.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txt_cust_phone_middle
        '
        Me.txt_cust_phone_middle.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt_cust_phone_middle.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txt_cust_phone_middle.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txt_cust_phone_middle.LmitType = LimitTextBox.num_LmitType.NUMERIC
        Me.txt_cust_phone_middle.Location = New System.Drawing.Point(148, 139)
        Me.txt_cust_phone_middle.MaxLength = 4
        Me.txt_cust_phone_middle.Name = "txt_cust_phone_middle"
        Me.txt_cust_phone_middle.Size = New System.Drawing.Size(40, 23)
        Me.txt_cust_phone_middle.TabIndex = 14
        Me.txt_cust_phone_middle.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txt_cust_phone_top
        '
        Me.txt_cust_phone_top.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt_cust_phone_top.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txt_cust_phone_top.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txt_cust_phone_top.LmitType = LimitTextBox.num_LmitType.NUMERIC
        Me.txt_cust_phone_top.Location = New System.Drawing.Point(87, 139)
        Me.txt_cust_phone_top.MaxLength = 5
        Me.txt_cust_phone_top.Name = "txt_cust_phone_top"
        Me.txt_cust_phone_top.Size = New System.Drawing.Size(48, 23)
        Me.txt_cust_phone_top.TabIndex = 13
        Me.txt_cust_phone_top.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txt_cust_zip_bottom
        '
        Me.txt_cust_zip_bottom.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt_cust_zip_bottom.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txt_cust_zip_bottom.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txt_cust_zip_bottom.LmitType = LimitTextBox.num_LmitType.NUMERIC
        Me.txt_cust_zip_bottom.Location = New System.Drawing.Point(164, 70)
        Me.txt_cust_zip_bottom.MaxLength = 4
        Me.txt_cust_zip_bottom.Name = "txt_cust_zip_bottom"
        Me.txt_cust_zip_bottom.Size = New System.Drawing.Size(75, 23)
        Me.txt_cust_zip_bottom.TabIndex = 9
        Me.txt_cust_zip_bottom.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txt_cust_zip_top
        '
        Me.txt_cust_zip_top.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt_cust_zip_top.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txt_cust_zip_top.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txt_cust_zip_top.LmitType = LimitTextBox.num_LmitType.NUMERIC
        Me.txt_cust_zip_top.Location = New System.Drawing.Point(87, 70)
        Me.txt_cust_zip_top.MaxLength = 3
        Me.txt_cust_zip_top.Name = "txt_cust_zip_top"
        Me.txt_cust_zip_top.Size = New System.Drawing.Size(61, 23)
        Me.txt_cust_zip_top.TabIndex = 8
        Me.txt_cust_zip_top.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txt_cust_name_kana
        '
        Me.txt_cust_name_kana.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt_cust_name_kana.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txt_cust_name_kana.ImeMode = System.Windows.Forms.ImeMode.Katakana
        Me.txt_cust_name_kana.LmitType = LimitTextBox.num_LmitType.ZENKAKU_KANA
        Me.txt_cust_name_kana.Location = New System.Drawing.Point(321, 47)
        Me.txt_cust_name_kana.MaxLength = 40
        Me.txt_cust_name_kana.Name = "txt_cust_name_kana"
        Me.txt_cust_name_kana.Size = New System.Drawing.Size(154, 23)
        Me.txt_cust_name_kana.TabIndex = 7
        '
        'txt_common_id
        '
        Me.txt_common_id.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt_common_id.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txt_common_id.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txt_common_id.LmitType = LimitTextBox.num_LmitType.NUMERIC
        Me.txt_common_id.Location = New System.Drawing.Point(101, 258)
        Me.txt_common_id.MaxLength = 32
        Me.txt_common_id.Name = "txt_common_id"
        Me.txt_common_id.Size = New System.Drawing.Size(356, 23)
        Me.txt_common_id.TabIndex = 327
        '
        'txt_parking
        '
        Me.txt_parking.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt_parking.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txt_parking.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txt_parking.LmitType = LimitTextBox.num_LmitType.NUMERIC
        Me.txt_parking.Location = New System.Drawing.Point(378, 139)
        Me.txt_parking.MaxLength = 2
        Me.txt_parking.Name = "txt_parking"
        Me.txt_parking.Size = New System.Drawing.Size(71, 23)
        Me.txt_parking.TabIndex = 23
        Me.txt_parking.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txt_building_area
        '
        Me.txt_building_area.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt_building_area.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txt_building_area.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txt_building_area.LmitType = LimitTextBox.num_LmitType.DECIMAL_NUM
        Me.txt_building_area.Location = New System.Drawing.Point(326, 234)
        Me.txt_building_area.MaxLength = 5
        Me.txt_building_area.Name = "txt_building_area"
        Me.txt_building_area.Size = New System.Drawing.Size(71, 23)
        Me.txt_building_area.TabIndex = 21
        Me.txt_building_area.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txt_land_area
        '
        Me.txt_land_area.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt_land_area.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txt_land_area.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txt_land_area.LmitType = LimitTextBox.num_LmitType.DECIMAL_NUM
        Me.txt_land_area.Location = New System.Drawing.Point(101, 234)
        Me.txt_land_area.MaxLength = 5
        Me.txt_land_area.Name = "txt_land_area"
        Me.txt_land_area.Size = New System.Drawing.Size(71, 23)
        Me.txt_land_area.TabIndex = 19
        Me.txt_land_area.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txt_house_fax_bottom
        '
        Me.txt_house_fax_bottom.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt_house_fax_bottom.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txt_house_fax_bottom.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txt_house_fax_bottom.LmitType = LimitTextBox.num_LmitType.NUMERIC
        Me.txt_house_fax_bottom.Location = New System.Drawing.Point(233, 139)
        Me.txt_house_fax_bottom.MaxLength = 4
        Me.txt_house_fax_bottom.Name = "txt_house_fax_bottom"
        Me.txt_house_fax_bottom.Size = New System.Drawing.Size(48, 23)
        Me.txt_house_fax_bottom.TabIndex = 12
        Me.txt_house_fax_bottom.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txt_house_fax_middle
        '
        Me.txt_house_fax_middle.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt_house_fax_middle.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txt_house_fax_middle.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txt_house_fax_middle.LmitType = LimitTextBox.num_LmitType.NUMERIC
        Me.txt_house_fax_middle.Location = New System.Drawing.Point(167, 139)
        Me.txt_house_fax_middle.MaxLength = 4
        Me.txt_house_fax_middle.Name = "txt_house_fax_middle"
        Me.txt_house_fax_middle.Size = New System.Drawing.Size(48, 23)
        Me.txt_house_fax_middle.TabIndex = 11
        Me.txt_house_fax_middle.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txt_house_fax_top
        '
        Me.txt_house_fax_top.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt_house_fax_top.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txt_house_fax_top.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txt_house_fax_top.LmitType = LimitTextBox.num_LmitType.NUMERIC
        Me.txt_house_fax_top.Location = New System.Drawing.Point(101, 139)
        Me.txt_house_fax_top.MaxLength = 5
        Me.txt_house_fax_top.Name = "txt_house_fax_top"
        Me.txt_house_fax_top.Size = New System.Drawing.Size(48, 23)
        Me.txt_house_fax_top.TabIndex = 10
        Me.txt_house_fax_top.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txt_house_phone_bottom
        '
        Me.txt_house_phone_bottom.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt_house_phone_bottom.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txt_house_phone_bottom.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txt_house_phone_bottom.LmitType = LimitTextBox.num_LmitType.NUMERIC
        Me.txt_house_phone_bottom.Location = New System.Drawing.Point(233, 116)
        Me.txt_house_phone_bottom.MaxLength = 4
        Me.txt_house_phone_bottom.Name = "txt_house_phone_bottom"
        Me.txt_house_phone_bottom.Size = New System.Drawing.Size(48, 23)
        Me.txt_house_phone_bottom.TabIndex = 9
        Me.txt_house_phone_bottom.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txt_house_phone_middle
        '
        Me.txt_house_phone_middle.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt_house_phone_middle.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txt_house_phone_middle.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txt_house_phone_middle.LmitType = LimitTextBox.num_LmitType.NUMERIC
        Me.txt_house_phone_middle.Location = New System.Drawing.Point(167, 116)
        Me.txt_house_phone_middle.MaxLength = 4
        Me.txt_house_phone_middle.Name = "txt_house_phone_middle"
        Me.txt_house_phone_middle.Size = New System.Drawing.Size(48, 23)
        Me.txt_house_phone_middle.TabIndex = 8
        Me.txt_house_phone_middle.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txt_house_phone_top
        '
        Me.txt_house_phone_top.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt_house_phone_top.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txt_house_phone_top.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txt_house_phone_top.LmitType = LimitTextBox.num_LmitType.NUMERIC
        Me.txt_house_phone_top.Location = New System.Drawing.Point(101, 116)
        Me.txt_house_phone_top.MaxLength = 5
        Me.txt_house_phone_top.Name = "txt_house_phone_top"
        Me.txt_house_phone_top.Size = New System.Drawing.Size(48, 23)
        Me.txt_house_phone_top.TabIndex = 7
        Me.txt_house_phone_top.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txt_house_zip_bottom
        '
        Me.txt_house_zip_bottom.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt_house_zip_bottom.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txt_house_zip_bottom.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txt_house_zip_bottom.LmitType = LimitTextBox.num_LmitType.NUMERIC
        Me.txt_house_zip_bottom.Location = New System.Drawing.Point(167, 47)
        Me.txt_house_zip_bottom.MaxLength = 4
        Me.txt_house_zip_bottom.Name = "txt_house_zip_bottom"
        Me.txt_house_zip_bottom.Size = New System.Drawing.Size(65, 23)
        Me.txt_house_zip_bottom.TabIndex = 2
        Me.txt_house_zip_bottom.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txt_house_zip_top
        '
        Me.txt_house_zip_top.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt_house_zip_top.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txt_house_zip_top.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txt_house_zip_top.LmitType = LimitTextBox.num_LmitType.NUMERIC
        Me.txt_house_zip_top.Location = New System.Drawing.Point(101, 47)
        Me.txt_house_zip_top.MaxLength = 3
        Me.txt_house_zip_top.Name = "txt_house_zip_top"
        Me.txt_house_zip_top.Size = New System.Drawing.Size(48, 23)
        Me.txt_house_zip_top.TabIndex = 1
        Me.txt_house_zip_top.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'frm_house_inquiry_new
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Inherit
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(200, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(965, 666)
        Me.Controls.Add(Me.grp_introducer)
        Me.Controls.Add(Me.grp_customer)
        Me.Controls.Add(Me.btn_cancel)
        Me.Controls.Add(Me.btn_regist)
        Me.Controls.Add(Me.grp_inquiry)
        Me.Controls.Add(Me.grp_house)
        Me.Controls.Add(Me.Label1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frm_house_inquiry_new"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "引合情報の登録"
        Me.grp_introducer.ResumeLayout(False)
        Me.grp_introducer.PerformLayout()
        Me.grp_customer.ResumeLayout(False)
        Me.grp_customer.PerformLayout()
        Me.grp_inquiry.ResumeLayout(False)
        Me.grp_inquiry.PerformLayout()
        Me.grp_house.ResumeLayout(False)
        Me.grp_house.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
