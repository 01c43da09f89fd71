Partial Class frm_customer_search
    Inherits System.Windows.Forms.Form

    'メモ: 以下のプロシージャは Windows フォーム デザイナで必要です。
    'Windows フォーム デザイナを使用して変更できます。  
    'コード エディタを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim DataGridViewCellStyle15 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle6 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle7 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle8 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle14 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle9 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle10 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle11 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle12 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle13 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle16 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle17 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Me.grp_search_1 = New System.Windows.Forms.GroupBox
        Me.cmb_condition = New System.Windows.Forms.ComboBox
        Me.cmb_kana = New System.Windows.Forms.ComboBox
        Me.cmb_name = New System.Windows.Forms.ComboBox
        Me.btn_search_2 = New System.Windows.Forms.Button
        Me.btn_search_1 = New System.Windows.Forms.Button
        Me.txt_recognition_number = New System.Windows.Forms.TextBox
        Me.cmb_past_month = New System.Windows.Forms.ComboBox
        Me.Label25 = New System.Windows.Forms.Label
        Me.cmb_past_year = New System.Windows.Forms.ComboBox
        Me.Label26 = New System.Windows.Forms.Label
        Me.Label27 = New System.Windows.Forms.Label
        Me.Label23 = New System.Windows.Forms.Label
        Me.btn_search_7 = New System.Windows.Forms.Button
        Me.btn_search_6 = New System.Windows.Forms.Button
        Me.Label19 = New System.Windows.Forms.Label
        Me.txt_money = New SybeRio.LimitTextBox
        Me.Label18 = New System.Windows.Forms.Label
        Me.txt_kame_kana = New SybeRio.LimitTextBox
        Me.cmb_month = New System.Windows.Forms.ComboBox
        Me.Label17 = New System.Windows.Forms.Label
        Me.cmb_year = New System.Windows.Forms.ComboBox
        Me.Label15 = New System.Windows.Forms.Label
        Me.Label14 = New System.Windows.Forms.Label
        Me.txt_name = New System.Windows.Forms.TextBox
        Me.btn_search_5 = New System.Windows.Forms.Button
        Me.btn_search_4 = New System.Windows.Forms.Button
        Me.Label5 = New System.Windows.Forms.Label
        Me.btn_search_3 = New System.Windows.Forms.Button
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.grp_search_2 = New System.Windows.Forms.GroupBox
        Me.lbl_search_item_5 = New System.Windows.Forms.Label
        Me.lbl_search_item_4 = New System.Windows.Forms.Label
        Me.btn_delete_search_item_5 = New System.Windows.Forms.Button
        Me.btn_search_item_5 = New System.Windows.Forms.Button
        Me.btn_delete_search_item_4 = New System.Windows.Forms.Button
        Me.btn_search_item_4 = New System.Windows.Forms.Button
        Me.btn_delete_search_item_3 = New System.Windows.Forms.Button
        Me.btn_delete_search_item_2 = New System.Windows.Forms.Button
        Me.btn_search_item_3 = New System.Windows.Forms.Button
        Me.btn_search_item_2 = New System.Windows.Forms.Button
        Me.btn_delete_search_item_1 = New System.Windows.Forms.Button
        Me.btn_search_item_1 = New System.Windows.Forms.Button
        Me.lbl_search_item_3 = New System.Windows.Forms.Label
        Me.lbl_search_item_2 = New System.Windows.Forms.Label
        Me.lbl_search_item_1 = New System.Windows.Forms.Label
        Me.Label9 = New System.Windows.Forms.Label
        Me.btn_condition_regist = New System.Windows.Forms.Button
        Me.Label10 = New System.Windows.Forms.Label
        Me.btn_check = New System.Windows.Forms.Button
        Me.btn_uncheck = New System.Windows.Forms.Button
        Me.Label11 = New System.Windows.Forms.Label
        Me.btn_csv = New System.Windows.Forms.Button
        Me.Label12 = New System.Windows.Forms.Label
        Me.btn_print = New System.Windows.Forms.Button
        Me.GroupBox3 = New System.Windows.Forms.GroupBox
        Me.Label6 = New System.Windows.Forms.Label
        Me.lbl_search_num = New System.Windows.Forms.Label
        Me.dg_search = New System.Windows.Forms.DataGridView
        Me.Column1 = New System.Windows.Forms.DataGridViewCheckBoxColumn
        Me.col_edit = New System.Windows.Forms.DataGridViewButtonColumn
        Me.col_history = New System.Windows.Forms.DataGridViewButtonColumn
        Me.col_del = New System.Windows.Forms.DataGridViewButtonColumn
        Me.col_rank = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.col_attribute = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.col_attribute1 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.col_attribute2 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.col_customer_cd = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.col_name = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.col_name_kana = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.col_address1 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.col_address2 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.col_phone = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Column10 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.col_zip_code = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.col_corporation_kind = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Label1 = New System.Windows.Forms.Label
        Me.lbl_searchSQL = New System.Windows.Forms.Label
        Me.lbl_SearchCondition = New System.Windows.Forms.Label
        Me.SaveFDlg = New System.Windows.Forms.SaveFileDialog
        Me.btn_total = New System.Windows.Forms.Button
        Me.Label7 = New System.Windows.Forms.Label
        Me.Label8 = New System.Windows.Forms.Label
        Me.lbl_total = New System.Windows.Forms.Label
        Me.lbl_SearchString = New System.Windows.Forms.Label
        Me.Label20 = New System.Windows.Forms.Label
        Me.btn_label_print = New System.Windows.Forms.Button
        Me.Label21 = New System.Windows.Forms.Label
        Me.cmb_cus_rank = New System.Windows.Forms.ComboBox
        Me.btn_upd_rank = New System.Windows.Forms.Button
        Me.Label22 = New System.Windows.Forms.Label
        Me.cmb_attribute = New System.Windows.Forms.ComboBox
        Me.btn_upd_attribute = New System.Windows.Forms.Button
        Me.btn_to_search_condition = New System.Windows.Forms.Button
        Me.pic_rogo = New System.Windows.Forms.PictureBox
        Me.btn_ToCustomerMenu = New System.Windows.Forms.Button
        Me.btn_intr_csv = New System.Windows.Forms.Button
        Me.Label28 = New System.Windows.Forms.Label
        Me.SaveCsvDlg = New System.Windows.Forms.SaveFileDialog
        Me.Label13 = New System.Windows.Forms.Label
        Me.cmb_attribute_type = New System.Windows.Forms.ComboBox
        Me.txt_day = New SybeRio.LimitTextBox
        Me.grp_search_1.SuspendLayout()
        Me.grp_search_2.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        CType(Me.dg_search, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pic_rogo, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'grp_search_1
        '
        Me.grp_search_1.BackColor = System.Drawing.Color.FromArgb(CType(CType(130, Byte), Integer), CType(CType(195, Byte), Integer), CType(CType(240, Byte), Integer))
        Me.grp_search_1.Controls.Add(Me.cmb_condition)
        Me.grp_search_1.Controls.Add(Me.cmb_kana)
        Me.grp_search_1.Controls.Add(Me.cmb_name)
        Me.grp_search_1.Controls.Add(Me.btn_search_2)
        Me.grp_search_1.Controls.Add(Me.btn_search_1)
        Me.grp_search_1.Controls.Add(Me.txt_recognition_number)
        Me.grp_search_1.Controls.Add(Me.cmb_past_month)
        Me.grp_search_1.Controls.Add(Me.Label25)
        Me.grp_search_1.Controls.Add(Me.cmb_past_year)
        Me.grp_search_1.Controls.Add(Me.Label26)
        Me.grp_search_1.Controls.Add(Me.Label27)
        Me.grp_search_1.Controls.Add(Me.Label23)
        Me.grp_search_1.Controls.Add(Me.btn_search_7)
        Me.grp_search_1.Controls.Add(Me.btn_search_6)
        Me.grp_search_1.Controls.Add(Me.Label19)
        Me.grp_search_1.Controls.Add(Me.txt_money)
        Me.grp_search_1.Controls.Add(Me.Label18)
        Me.grp_search_1.Controls.Add(Me.txt_kame_kana)
        Me.grp_search_1.Controls.Add(Me.cmb_month)
        Me.grp_search_1.Controls.Add(Me.Label17)
        Me.grp_search_1.Controls.Add(Me.cmb_year)
        Me.grp_search_1.Controls.Add(Me.Label15)
        Me.grp_search_1.Controls.Add(Me.Label14)
        Me.grp_search_1.Controls.Add(Me.txt_name)
        Me.grp_search_1.Controls.Add(Me.btn_search_5)
        Me.grp_search_1.Controls.Add(Me.btn_search_4)
        Me.grp_search_1.Controls.Add(Me.Label5)
        Me.grp_search_1.Controls.Add(Me.btn_search_3)
        Me.grp_search_1.Controls.Add(Me.Label3)
        Me.grp_search_1.Controls.Add(Me.Label2)
        Me.grp_search_1.Location = New System.Drawing.Point(16, 46)
        Me.grp_search_1.Name = "grp_search_1"
        Me.grp_search_1.Size = New System.Drawing.Size(434, 220)
        Me.grp_search_1.TabIndex = 6
        Me.grp_search_1.TabStop = False
        Me.grp_search_1.Text = "かんたん検索"
        '
        'cmb_condition
        '
        Me.cmb_condition.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmb_condition.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cmb_condition.Items.AddRange(New Object() {"顧客認識番号が", "共通IDが"})
        Me.cmb_condition.Location = New System.Drawing.Point(8, 158)
        Me.cmb_condition.Name = "cmb_condition"
        Me.cmb_condition.Size = New System.Drawing.Size(143, 23)
        Me.cmb_condition.TabIndex = 41
        '
        'cmb_kana
        '
        Me.cmb_kana.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmb_kana.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cmb_kana.Items.AddRange(New Object() {"お客様氏名(カナ)", "紹介者氏名(カナ)"})
        Me.cmb_kana.Location = New System.Drawing.Point(9, 43)
        Me.cmb_kana.Name = "cmb_kana"
        Me.cmb_kana.Size = New System.Drawing.Size(143, 23)
        Me.cmb_kana.TabIndex = 40
        '
        'cmb_name
        '
        Me.cmb_name.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmb_name.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cmb_name.Items.AddRange(New Object() {"お客様氏名(漢字)", "紹介者氏名(漢字)"})
        Me.cmb_name.Location = New System.Drawing.Point(9, 13)
        Me.cmb_name.Name = "cmb_name"
        Me.cmb_name.Size = New System.Drawing.Size(143, 23)
        Me.cmb_name.TabIndex = 39
        '
        'btn_search_2
        '
        Me.btn_search_2.BackColor = System.Drawing.Color.Gainsboro
        Me.btn_search_2.Location = New System.Drawing.Point(364, 42)
        Me.btn_search_2.Name = "btn_search_2"
        Me.btn_search_2.Size = New System.Drawing.Size(64, 24)
        Me.btn_search_2.TabIndex = 4
        Me.btn_search_2.Text = "検索実行"
        Me.btn_search_2.UseVisualStyleBackColor = False
        '
        'btn_search_1
        '
        Me.btn_search_1.BackColor = System.Drawing.Color.Gainsboro
        Me.btn_search_1.Location = New System.Drawing.Point(364, 13)
        Me.btn_search_1.Name = "btn_search_1"
        Me.btn_search_1.Size = New System.Drawing.Size(64, 24)
        Me.btn_search_1.TabIndex = 2
        Me.btn_search_1.Text = "検索実行"
        Me.btn_search_1.UseVisualStyleBackColor = False
        '
        'txt_recognition_number
        '
        Me.txt_recognition_number.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt_recognition_number.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txt_recognition_number.Location = New System.Drawing.Point(154, 158)
        Me.txt_recognition_number.MaxLength = 32
        Me.txt_recognition_number.Name = "txt_recognition_number"
        Me.txt_recognition_number.Size = New System.Drawing.Size(165, 23)
        Me.txt_recognition_number.TabIndex = 38
        '
        'cmb_past_month
        '
        Me.cmb_past_month.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmb_past_month.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cmb_past_month.FormattingEnabled = True
        Me.cmb_past_month.Items.AddRange(New Object() {"0", "1", "2", "3", "4", "5", "6", "7", "8", "9", "10", "11"})
        Me.cmb_past_month.Location = New System.Drawing.Point(100, 187)
        Me.cmb_past_month.Name = "cmb_past_month"
        Me.cmb_past_month.Size = New System.Drawing.Size(45, 24)
        Me.cmb_past_month.TabIndex = 36
        '
        'Label25
        '
        Me.Label25.Location = New System.Drawing.Point(84, 187)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(20, 24)
        Me.Label25.TabIndex = 37
        Me.Label25.Text = "年"
        Me.Label25.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'cmb_past_year
        '
        Me.cmb_past_year.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmb_past_year.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cmb_past_year.FormattingEnabled = True
        Me.cmb_past_year.Items.AddRange(New Object() {"0", "1", "2", "3", "4", "5", "6", "7", "8", "9", "10", "11", "12", "13", "14", "15", "16", "17", "18", "19", "20", "21", "22", "23", "24", "25", "26", "27", "28", "29", "30", "31", "32", "33", "34", "35", "36", "37", "38", "39", "40", "41", "42", "43", "44", "45", "46", "47", "48", "49", "50"})
        Me.cmb_past_year.Location = New System.Drawing.Point(39, 187)
        Me.cmb_past_year.Name = "cmb_past_year"
        Me.cmb_past_year.Size = New System.Drawing.Size(45, 24)
        Me.cmb_past_year.TabIndex = 35
        '
        'Label26
        '
        Me.Label26.Location = New System.Drawing.Point(145, 187)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(213, 24)
        Me.Label26.TabIndex = 34
        Me.Label26.Text = "ヶ月間に工事をしていないお客様を検索する"
        Me.Label26.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label27
        '
        Me.Label27.Location = New System.Drawing.Point(12, 187)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(66, 24)
        Me.Label27.TabIndex = 33
        Me.Label27.Text = "過去"
        Me.Label27.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label23
        '
        Me.Label23.Location = New System.Drawing.Point(323, 158)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(41, 24)
        Me.Label23.TabIndex = 32
        Me.Label23.Text = "を含む"
        Me.Label23.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'btn_search_7
        '
        Me.btn_search_7.BackColor = System.Drawing.Color.Gainsboro
        Me.btn_search_7.Location = New System.Drawing.Point(364, 187)
        Me.btn_search_7.Name = "btn_search_7"
        Me.btn_search_7.Size = New System.Drawing.Size(64, 24)
        Me.btn_search_7.TabIndex = 29
        Me.btn_search_7.Text = "検索実行"
        Me.btn_search_7.UseVisualStyleBackColor = False
        '
        'btn_search_6
        '
        Me.btn_search_6.BackColor = System.Drawing.Color.Gainsboro
        Me.btn_search_6.Location = New System.Drawing.Point(364, 158)
        Me.btn_search_6.Name = "btn_search_6"
        Me.btn_search_6.Size = New System.Drawing.Size(64, 24)
        Me.btn_search_6.TabIndex = 28
        Me.btn_search_6.Text = "検索実行"
        Me.btn_search_6.UseVisualStyleBackColor = False
        '
        'Label19
        '
        Me.Label19.Location = New System.Drawing.Point(222, 100)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(84, 24)
        Me.Label19.TabIndex = 27
        Me.Label19.Text = "円以上の顧客"
        Me.Label19.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txt_money
        '
        Me.txt_money.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt_money.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txt_money.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txt_money.LmitType = SybeRio.LimitTextBox.num_LmitType.NUMERIC
        Me.txt_money.Location = New System.Drawing.Point(121, 101)
        Me.txt_money.MaxLength = 8
        Me.txt_money.Name = "txt_money"
        Me.txt_money.Size = New System.Drawing.Size(99, 23)
        Me.txt_money.TabIndex = 26
        Me.txt_money.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label18
        '
        Me.Label18.Location = New System.Drawing.Point(12, 100)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(114, 24)
        Me.Label18.TabIndex = 26
        Me.Label18.Text = "今までの受注金額が"
        Me.Label18.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txt_kame_kana
        '
        Me.txt_kame_kana.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt_kame_kana.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txt_kame_kana.ImeMode = System.Windows.Forms.ImeMode.Katakana
        Me.txt_kame_kana.LmitType = SybeRio.LimitTextBox.num_LmitType.ZENKAKU_KANA
        Me.txt_kame_kana.Location = New System.Drawing.Point(158, 43)
        Me.txt_kame_kana.MaxLength = 40
        Me.txt_kame_kana.Name = "txt_kame_kana"
        Me.txt_kame_kana.Size = New System.Drawing.Size(143, 23)
        Me.txt_kame_kana.TabIndex = 3
        '
        'cmb_month
        '
        Me.cmb_month.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmb_month.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cmb_month.FormattingEnabled = True
        Me.cmb_month.Location = New System.Drawing.Point(158, 71)
        Me.cmb_month.Name = "cmb_month"
        Me.cmb_month.Size = New System.Drawing.Size(47, 24)
        Me.cmb_month.TabIndex = 6
        '
        'Label17
        '
        Me.Label17.Location = New System.Drawing.Point(139, 71)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(20, 24)
        Me.Label17.TabIndex = 19
        Me.Label17.Text = "年"
        Me.Label17.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'cmb_year
        '
        Me.cmb_year.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmb_year.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cmb_year.FormattingEnabled = True
        Me.cmb_year.Location = New System.Drawing.Point(80, 71)
        Me.cmb_year.Name = "cmb_year"
        Me.cmb_year.Size = New System.Drawing.Size(56, 24)
        Me.cmb_year.TabIndex = 5
        '
        'Label15
        '
        Me.Label15.Location = New System.Drawing.Point(304, 42)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(68, 24)
        Me.Label15.TabIndex = 17
        Me.Label15.Text = "で検索する"
        Me.Label15.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label14
        '
        Me.Label14.Location = New System.Drawing.Point(304, 13)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(68, 24)
        Me.Label14.TabIndex = 12
        Me.Label14.Text = "で検索する"
        Me.Label14.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txt_name
        '
        Me.txt_name.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt_name.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txt_name.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.txt_name.Location = New System.Drawing.Point(158, 14)
        Me.txt_name.MaxLength = 40
        Me.txt_name.Name = "txt_name"
        Me.txt_name.Size = New System.Drawing.Size(143, 23)
        Me.txt_name.TabIndex = 1
        '
        'btn_search_5
        '
        Me.btn_search_5.BackColor = System.Drawing.Color.Gainsboro
        Me.btn_search_5.Location = New System.Drawing.Point(364, 129)
        Me.btn_search_5.Name = "btn_search_5"
        Me.btn_search_5.Size = New System.Drawing.Size(64, 24)
        Me.btn_search_5.TabIndex = 10
        Me.btn_search_5.Text = "検索実行"
        Me.btn_search_5.UseVisualStyleBackColor = False
        '
        'btn_search_4
        '
        Me.btn_search_4.BackColor = System.Drawing.Color.Gainsboro
        Me.btn_search_4.Location = New System.Drawing.Point(364, 100)
        Me.btn_search_4.Name = "btn_search_4"
        Me.btn_search_4.Size = New System.Drawing.Size(64, 24)
        Me.btn_search_4.TabIndex = 9
        Me.btn_search_4.Text = "検索実行"
        Me.btn_search_4.UseVisualStyleBackColor = False
        '
        'Label5
        '
        Me.Label5.Location = New System.Drawing.Point(12, 129)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(256, 24)
        Me.Label5.TabIndex = 7
        Me.Label5.Text = "過去2週間、見積り未提出の顧客"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'btn_search_3
        '
        Me.btn_search_3.BackColor = System.Drawing.Color.Gainsboro
        Me.btn_search_3.Location = New System.Drawing.Point(364, 71)
        Me.btn_search_3.Name = "btn_search_3"
        Me.btn_search_3.Size = New System.Drawing.Size(64, 24)
        Me.btn_search_3.TabIndex = 7
        Me.btn_search_3.Text = "検索実行"
        Me.btn_search_3.UseVisualStyleBackColor = False
        '
        'Label3
        '
        Me.Label3.Location = New System.Drawing.Point(207, 71)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(160, 24)
        Me.Label3.TabIndex = 2
        Me.Label3.Text = "ヶ月以内のお客様を検索する"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(14, 71)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(66, 24)
        Me.Label2.TabIndex = 0
        Me.Label2.Text = "引渡してから"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label4
        '
        Me.Label4.Location = New System.Drawing.Point(472, 2)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(252, 19)
        Me.Label4.TabIndex = 6
        Me.Label4.Text = "日前以降に営業活動を行ったお客様を検索する"
        Me.Label4.Visible = False
        '
        'grp_search_2
        '
        Me.grp_search_2.BackColor = System.Drawing.Color.FromArgb(CType(CType(130, Byte), Integer), CType(CType(195, Byte), Integer), CType(CType(240, Byte), Integer))
        Me.grp_search_2.Controls.Add(Me.lbl_search_item_5)
        Me.grp_search_2.Controls.Add(Me.lbl_search_item_4)
        Me.grp_search_2.Controls.Add(Me.btn_delete_search_item_5)
        Me.grp_search_2.Controls.Add(Me.btn_search_item_5)
        Me.grp_search_2.Controls.Add(Me.btn_delete_search_item_4)
        Me.grp_search_2.Controls.Add(Me.btn_search_item_4)
        Me.grp_search_2.Controls.Add(Me.btn_delete_search_item_3)
        Me.grp_search_2.Controls.Add(Me.btn_delete_search_item_2)
        Me.grp_search_2.Controls.Add(Me.btn_search_item_3)
        Me.grp_search_2.Controls.Add(Me.btn_search_item_2)
        Me.grp_search_2.Controls.Add(Me.btn_delete_search_item_1)
        Me.grp_search_2.Controls.Add(Me.btn_search_item_1)
        Me.grp_search_2.Controls.Add(Me.lbl_search_item_3)
        Me.grp_search_2.Controls.Add(Me.lbl_search_item_2)
        Me.grp_search_2.Controls.Add(Me.lbl_search_item_1)
        Me.grp_search_2.Location = New System.Drawing.Point(456, 271)
        Me.grp_search_2.Name = "grp_search_2"
        Me.grp_search_2.Size = New System.Drawing.Size(498, 220)
        Me.grp_search_2.TabIndex = 7
        Me.grp_search_2.TabStop = False
        Me.grp_search_2.Text = "登録条件検索"
        '
        'lbl_search_item_5
        '
        Me.lbl_search_item_5.Location = New System.Drawing.Point(16, 188)
        Me.lbl_search_item_5.Name = "lbl_search_item_5"
        Me.lbl_search_item_5.Size = New System.Drawing.Size(276, 23)
        Me.lbl_search_item_5.TabIndex = 14
        Me.lbl_search_item_5.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbl_search_item_4
        '
        Me.lbl_search_item_4.Location = New System.Drawing.Point(16, 146)
        Me.lbl_search_item_4.Name = "lbl_search_item_4"
        Me.lbl_search_item_4.Size = New System.Drawing.Size(276, 23)
        Me.lbl_search_item_4.TabIndex = 13
        Me.lbl_search_item_4.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'btn_delete_search_item_5
        '
        Me.btn_delete_search_item_5.BackColor = System.Drawing.Color.Gainsboro
        Me.btn_delete_search_item_5.Enabled = False
        Me.btn_delete_search_item_5.Location = New System.Drawing.Point(370, 187)
        Me.btn_delete_search_item_5.Name = "btn_delete_search_item_5"
        Me.btn_delete_search_item_5.Size = New System.Drawing.Size(120, 24)
        Me.btn_delete_search_item_5.TabIndex = 12
        Me.btn_delete_search_item_5.Text = "検索条件を削除する"
        Me.btn_delete_search_item_5.UseVisualStyleBackColor = False
        '
        'btn_search_item_5
        '
        Me.btn_search_item_5.BackColor = System.Drawing.Color.Gainsboro
        Me.btn_search_item_5.Enabled = False
        Me.btn_search_item_5.Location = New System.Drawing.Point(298, 187)
        Me.btn_search_item_5.Name = "btn_search_item_5"
        Me.btn_search_item_5.Size = New System.Drawing.Size(64, 24)
        Me.btn_search_item_5.TabIndex = 11
        Me.btn_search_item_5.Text = "検索実行"
        Me.btn_search_item_5.UseVisualStyleBackColor = False
        '
        'btn_delete_search_item_4
        '
        Me.btn_delete_search_item_4.BackColor = System.Drawing.Color.Gainsboro
        Me.btn_delete_search_item_4.Enabled = False
        Me.btn_delete_search_item_4.Location = New System.Drawing.Point(370, 145)
        Me.btn_delete_search_item_4.Name = "btn_delete_search_item_4"
        Me.btn_delete_search_item_4.Size = New System.Drawing.Size(120, 24)
        Me.btn_delete_search_item_4.TabIndex = 10
        Me.btn_delete_search_item_4.Text = "検索条件を削除する"
        Me.btn_delete_search_item_4.UseVisualStyleBackColor = False
        '
        'btn_search_item_4
        '
        Me.btn_search_item_4.BackColor = System.Drawing.Color.Gainsboro
        Me.btn_search_item_4.Enabled = False
        Me.btn_search_item_4.Location = New System.Drawing.Point(298, 145)
        Me.btn_search_item_4.Name = "btn_search_item_4"
        Me.btn_search_item_4.Size = New System.Drawing.Size(64, 24)
        Me.btn_search_item_4.TabIndex = 9
        Me.btn_search_item_4.Text = "検索実行"
        Me.btn_search_item_4.UseVisualStyleBackColor = False
        '
        'btn_delete_search_item_3
        '
        Me.btn_delete_search_item_3.BackColor = System.Drawing.Color.Gainsboro
        Me.btn_delete_search_item_3.Enabled = False
        Me.btn_delete_search_item_3.Location = New System.Drawing.Point(370, 103)
        Me.btn_delete_search_item_3.Name = "btn_delete_search_item_3"
        Me.btn_delete_search_item_3.Size = New System.Drawing.Size(120, 24)
        Me.btn_delete_search_item_3.TabIndex = 8
        Me.btn_delete_search_item_3.Text = "検索条件を削除する"
        Me.btn_delete_search_item_3.UseVisualStyleBackColor = False
        '
        'btn_delete_search_item_2
        '
        Me.btn_delete_search_item_2.BackColor = System.Drawing.Color.Gainsboro
        Me.btn_delete_search_item_2.Enabled = False
        Me.btn_delete_search_item_2.Location = New System.Drawing.Point(370, 61)
        Me.btn_delete_search_item_2.Name = "btn_delete_search_item_2"
        Me.btn_delete_search_item_2.Size = New System.Drawing.Size(120, 24)
        Me.btn_delete_search_item_2.TabIndex = 7
        Me.btn_delete_search_item_2.Text = "検索条件を削除する"
        Me.btn_delete_search_item_2.UseVisualStyleBackColor = False
        '
        'btn_search_item_3
        '
        Me.btn_search_item_3.BackColor = System.Drawing.Color.Gainsboro
        Me.btn_search_item_3.Enabled = False
        Me.btn_search_item_3.Location = New System.Drawing.Point(298, 103)
        Me.btn_search_item_3.Name = "btn_search_item_3"
        Me.btn_search_item_3.Size = New System.Drawing.Size(64, 24)
        Me.btn_search_item_3.TabIndex = 6
        Me.btn_search_item_3.Text = "検索実行"
        Me.btn_search_item_3.UseVisualStyleBackColor = False
        '
        'btn_search_item_2
        '
        Me.btn_search_item_2.BackColor = System.Drawing.Color.Gainsboro
        Me.btn_search_item_2.Enabled = False
        Me.btn_search_item_2.Location = New System.Drawing.Point(298, 61)
        Me.btn_search_item_2.Name = "btn_search_item_2"
        Me.btn_search_item_2.Size = New System.Drawing.Size(64, 24)
        Me.btn_search_item_2.TabIndex = 5
        Me.btn_search_item_2.Text = "検索実行"
        Me.btn_search_item_2.UseVisualStyleBackColor = False
        '
        'btn_delete_search_item_1
        '
        Me.btn_delete_search_item_1.BackColor = System.Drawing.Color.Gainsboro
        Me.btn_delete_search_item_1.Enabled = False
        Me.btn_delete_search_item_1.Location = New System.Drawing.Point(370, 18)
        Me.btn_delete_search_item_1.Name = "btn_delete_search_item_1"
        Me.btn_delete_search_item_1.Size = New System.Drawing.Size(120, 24)
        Me.btn_delete_search_item_1.TabIndex = 4
        Me.btn_delete_search_item_1.Text = "検索条件を削除する"
        Me.btn_delete_search_item_1.UseVisualStyleBackColor = False
        '
        'btn_search_item_1
        '
        Me.btn_search_item_1.BackColor = System.Drawing.Color.Gainsboro
        Me.btn_search_item_1.Enabled = False
        Me.btn_search_item_1.Location = New System.Drawing.Point(298, 18)
        Me.btn_search_item_1.Name = "btn_search_item_1"
        Me.btn_search_item_1.Size = New System.Drawing.Size(64, 24)
        Me.btn_search_item_1.TabIndex = 3
        Me.btn_search_item_1.Text = "検索実行"
        Me.btn_search_item_1.UseVisualStyleBackColor = False
        '
        'lbl_search_item_3
        '
        Me.lbl_search_item_3.Location = New System.Drawing.Point(16, 104)
        Me.lbl_search_item_3.Name = "lbl_search_item_3"
        Me.lbl_search_item_3.Size = New System.Drawing.Size(276, 23)
        Me.lbl_search_item_3.TabIndex = 2
        Me.lbl_search_item_3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbl_search_item_2
        '
        Me.lbl_search_item_2.Location = New System.Drawing.Point(16, 61)
        Me.lbl_search_item_2.Name = "lbl_search_item_2"
        Me.lbl_search_item_2.Size = New System.Drawing.Size(276, 24)
        Me.lbl_search_item_2.TabIndex = 1
        Me.lbl_search_item_2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbl_search_item_1
        '
        Me.lbl_search_item_1.Location = New System.Drawing.Point(16, 18)
        Me.lbl_search_item_1.Name = "lbl_search_item_1"
        Me.lbl_search_item_1.Size = New System.Drawing.Size(276, 24)
        Me.lbl_search_item_1.TabIndex = 0
        Me.lbl_search_item_1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label9
        '
        Me.Label9.Location = New System.Drawing.Point(491, 223)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(329, 24)
        Me.Label9.TabIndex = 8
        Me.Label9.Text = "この結果を出力した検索条件を「登録条件検索」に登録しますか？"
        Me.Label9.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'btn_condition_regist
        '
        Me.btn_condition_regist.BackColor = System.Drawing.Color.Gainsboro
        Me.btn_condition_regist.Location = New System.Drawing.Point(812, 230)
        Me.btn_condition_regist.Name = "btn_condition_regist"
        Me.btn_condition_regist.Size = New System.Drawing.Size(104, 24)
        Me.btn_condition_regist.TabIndex = 9
        Me.btn_condition_regist.Text = "登録する"
        Me.btn_condition_regist.UseVisualStyleBackColor = False
        '
        'Label10
        '
        Me.Label10.ForeColor = System.Drawing.Color.Red
        Me.Label10.Location = New System.Drawing.Point(490, 243)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(192, 16)
        Me.Label10.TabIndex = 10
        Me.Label10.Text = "※検索条件は５つまで登録できます。"
        '
        'btn_check
        '
        Me.btn_check.BackColor = System.Drawing.Color.Gainsboro
        Me.btn_check.Enabled = False
        Me.btn_check.Location = New System.Drawing.Point(32, 604)
        Me.btn_check.Name = "btn_check"
        Me.btn_check.Size = New System.Drawing.Size(152, 24)
        Me.btn_check.TabIndex = 12
        Me.btn_check.Text = "すべてにチェックを入れる"
        Me.btn_check.UseVisualStyleBackColor = False
        '
        'btn_uncheck
        '
        Me.btn_uncheck.BackColor = System.Drawing.Color.Gainsboro
        Me.btn_uncheck.Enabled = False
        Me.btn_uncheck.Location = New System.Drawing.Point(208, 604)
        Me.btn_uncheck.Name = "btn_uncheck"
        Me.btn_uncheck.Size = New System.Drawing.Size(160, 24)
        Me.btn_uncheck.TabIndex = 13
        Me.btn_uncheck.Text = "すべてのチェックをはずす"
        Me.btn_uncheck.UseVisualStyleBackColor = False
        '
        'Label11
        '
        Me.Label11.Location = New System.Drawing.Point(392, 608)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(256, 16)
        Me.Label11.TabIndex = 14
        Me.Label11.Text = "チェックを入れた顧客をCSV出力しますか？"
        Me.Label11.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'btn_csv
        '
        Me.btn_csv.BackColor = System.Drawing.Color.Gainsboro
        Me.btn_csv.Enabled = False
        Me.btn_csv.Location = New System.Drawing.Point(704, 604)
        Me.btn_csv.Name = "btn_csv"
        Me.btn_csv.Size = New System.Drawing.Size(178, 24)
        Me.btn_csv.TabIndex = 15
        Me.btn_csv.Text = "CSV出力する"
        Me.btn_csv.UseVisualStyleBackColor = False
        '
        'Label12
        '
        Me.Label12.Location = New System.Drawing.Point(491, 49)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(208, 24)
        Me.Label12.TabIndex = 16
        Me.Label12.Text = "この検索結果を帳票出力しますか？"
        Me.Label12.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'btn_print
        '
        Me.btn_print.BackColor = System.Drawing.Color.Gainsboro
        Me.btn_print.Location = New System.Drawing.Point(841, 49)
        Me.btn_print.Name = "btn_print"
        Me.btn_print.Size = New System.Drawing.Size(104, 24)
        Me.btn_print.TabIndex = 17
        Me.btn_print.Text = "帳票出力する"
        Me.btn_print.UseVisualStyleBackColor = False
        '
        'GroupBox3
        '
        Me.GroupBox3.BackColor = System.Drawing.Color.White
        Me.GroupBox3.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.GroupBox3.Controls.Add(Me.Label6)
        Me.GroupBox3.Controls.Add(Me.lbl_search_num)
        Me.GroupBox3.Controls.Add(Me.dg_search)
        Me.GroupBox3.Controls.Add(Me.Label1)
        Me.GroupBox3.Location = New System.Drawing.Point(16, 271)
        Me.GroupBox3.Margin = New System.Windows.Forms.Padding(0)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Padding = New System.Windows.Forms.Padding(0)
        Me.GroupBox3.Size = New System.Drawing.Size(436, 323)
        Me.GroupBox3.TabIndex = 18
        Me.GroupBox3.TabStop = False
        '
        'Label6
        '
        Me.Label6.Location = New System.Drawing.Point(296, 8)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(71, 19)
        Me.Label6.TabIndex = 23
        Me.Label6.Text = "検索件数："
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lbl_search_num
        '
        Me.lbl_search_num.Location = New System.Drawing.Point(367, 8)
        Me.lbl_search_num.Name = "lbl_search_num"
        Me.lbl_search_num.Size = New System.Drawing.Size(68, 17)
        Me.lbl_search_num.TabIndex = 22
        Me.lbl_search_num.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'dg_search
        '
        Me.dg_search.AllowUserToAddRows = False
        Me.dg_search.AllowUserToDeleteRows = False
        DataGridViewCellStyle15.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle15.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle15.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        DataGridViewCellStyle15.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle15.SelectionBackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle15.SelectionForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle15.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dg_search.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle15
        Me.dg_search.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dg_search.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Column1, Me.col_edit, Me.col_history, Me.col_del, Me.col_rank, Me.col_attribute, Me.col_attribute1, Me.col_attribute2, Me.col_customer_cd, Me.col_name, Me.col_name_kana, Me.col_address1, Me.col_address2, Me.col_phone, Me.Column10, Me.col_zip_code, Me.col_corporation_kind})
        Me.dg_search.Location = New System.Drawing.Point(18, 29)
        Me.dg_search.Name = "dg_search"
        DataGridViewCellStyle4.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle4.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle4.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        DataGridViewCellStyle4.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle4.SelectionBackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle4.SelectionForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle4.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dg_search.RowHeadersDefaultCellStyle = DataGridViewCellStyle4
        Me.dg_search.RowHeadersVisible = False
        Me.dg_search.RowTemplate.Height = 21
        Me.dg_search.Size = New System.Drawing.Size(401, 291)
        Me.dg_search.TabIndex = 13
        '
        'Column1
        '
        DataGridViewCellStyle5.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle5.BackColor = System.Drawing.Color.White
        DataGridViewCellStyle5.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle5.NullValue = False
        DataGridViewCellStyle5.SelectionBackColor = System.Drawing.Color.White
        DataGridViewCellStyle5.SelectionForeColor = System.Drawing.Color.Black
        Me.Column1.DefaultCellStyle = DataGridViewCellStyle5
        Me.Column1.Frozen = True
        Me.Column1.HeaderText = ""
        Me.Column1.Name = "Column1"
        Me.Column1.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.Column1.Width = 25
        '
        'col_edit
        '
        DataGridViewCellStyle6.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle6.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle6.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle6.NullValue = "詳細"
        DataGridViewCellStyle6.SelectionBackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle6.SelectionForeColor = System.Drawing.Color.Black
        Me.col_edit.DefaultCellStyle = DataGridViewCellStyle6
        Me.col_edit.Frozen = True
        Me.col_edit.HeaderText = "詳細"
        Me.col_edit.Name = "col_edit"
        Me.col_edit.ReadOnly = True
        Me.col_edit.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.col_edit.Width = 60
        '
        'col_history
        '
        DataGridViewCellStyle7.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle7.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle7.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle7.NullValue = "修正する"
        DataGridViewCellStyle7.SelectionBackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle7.SelectionForeColor = System.Drawing.Color.Black
        Me.col_history.DefaultCellStyle = DataGridViewCellStyle7
        Me.col_history.Frozen = True
        Me.col_history.HeaderText = "工事履歴"
        Me.col_history.Name = "col_history"
        Me.col_history.ReadOnly = True
        Me.col_history.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.col_history.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Automatic
        Me.col_history.Width = 60
        '
        'col_del
        '
        DataGridViewCellStyle8.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle8.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle8.ForeColor = System.Drawing.Color.Red
        DataGridViewCellStyle8.NullValue = "削除する"
        DataGridViewCellStyle8.SelectionBackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle8.SelectionForeColor = System.Drawing.Color.Red
        Me.col_del.DefaultCellStyle = DataGridViewCellStyle8
        Me.col_del.Frozen = True
        Me.col_del.HeaderText = "削除"
        Me.col_del.Name = "col_del"
        Me.col_del.ReadOnly = True
        Me.col_del.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.col_del.Width = 60
        '
        'col_rank
        '
        Me.col_rank.DataPropertyName = "RANK"
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle1.BackColor = System.Drawing.Color.White
        DataGridViewCellStyle1.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.Color.White
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.Color.Black
        Me.col_rank.DefaultCellStyle = DataGridViewCellStyle1
        Me.col_rank.HeaderText = "ランク"
        Me.col_rank.Name = "col_rank"
        Me.col_rank.ReadOnly = True
        Me.col_rank.Width = 60
        '
        'col_attribute
        '
        Me.col_attribute.DataPropertyName = "ATTRIBUTE"
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle2.BackColor = System.Drawing.Color.White
        DataGridViewCellStyle2.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.Color.White
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.Color.Black
        Me.col_attribute.DefaultCellStyle = DataGridViewCellStyle2
        Me.col_attribute.HeaderText = "属性"
        Me.col_attribute.Name = "col_attribute"
        Me.col_attribute.ReadOnly = True
        '
        'col_attribute1
        '
        Me.col_attribute1.DataPropertyName = "ATTRIBUTE1"
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle3.BackColor = System.Drawing.Color.White
        DataGridViewCellStyle3.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle3.SelectionBackColor = System.Drawing.Color.White
        DataGridViewCellStyle3.SelectionForeColor = System.Drawing.Color.Black
        Me.col_attribute1.DefaultCellStyle = DataGridViewCellStyle3
        Me.col_attribute1.HeaderText = "属性1"
        Me.col_attribute1.Name = "col_attribute1"
        Me.col_attribute1.ReadOnly = True
        '
        'col_attribute2
        '
        Me.col_attribute2.DataPropertyName = "ATTRIBUTE2"
        DataGridViewCellStyle14.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle14.BackColor = System.Drawing.Color.White
        DataGridViewCellStyle14.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle14.SelectionBackColor = System.Drawing.Color.White
        DataGridViewCellStyle14.SelectionForeColor = System.Drawing.Color.Black
        Me.col_attribute2.DefaultCellStyle = DataGridViewCellStyle14
        Me.col_attribute2.HeaderText = "属性2"
        Me.col_attribute2.Name = "col_attribute2"
        Me.col_attribute2.ReadOnly = True
        '
        'col_customer_cd
        '
        Me.col_customer_cd.DataPropertyName = "CUSTOMER_CD"
        DataGridViewCellStyle9.BackColor = System.Drawing.Color.White
        DataGridViewCellStyle9.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle9.SelectionBackColor = System.Drawing.Color.White
        DataGridViewCellStyle9.SelectionForeColor = System.Drawing.Color.Black
        Me.col_customer_cd.DefaultCellStyle = DataGridViewCellStyle9
        Me.col_customer_cd.HeaderText = "顧客コード"
        Me.col_customer_cd.Name = "col_customer_cd"
        Me.col_customer_cd.ReadOnly = True
        Me.col_customer_cd.Visible = False
        Me.col_customer_cd.Width = 90
        '
        'col_name
        '
        Me.col_name.DataPropertyName = "NAME"
        DataGridViewCellStyle10.BackColor = System.Drawing.Color.White
        DataGridViewCellStyle10.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle10.SelectionBackColor = System.Drawing.Color.White
        DataGridViewCellStyle10.SelectionForeColor = System.Drawing.Color.Black
        Me.col_name.DefaultCellStyle = DataGridViewCellStyle10
        Me.col_name.HeaderText = "氏名"
        Me.col_name.Name = "col_name"
        Me.col_name.ReadOnly = True
        '
        'col_name_kana
        '
        Me.col_name_kana.DataPropertyName = "NAME_KANA"
        DataGridViewCellStyle11.BackColor = System.Drawing.Color.White
        DataGridViewCellStyle11.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle11.SelectionBackColor = System.Drawing.Color.White
        DataGridViewCellStyle11.SelectionForeColor = System.Drawing.Color.Black
        Me.col_name_kana.DefaultCellStyle = DataGridViewCellStyle11
        Me.col_name_kana.HeaderText = "氏名(カナ)"
        Me.col_name_kana.Name = "col_name_kana"
        Me.col_name_kana.ReadOnly = True
        '
        'col_address1
        '
        Me.col_address1.DataPropertyName = "ADDRESS1"
        DataGridViewCellStyle12.BackColor = System.Drawing.Color.White
        DataGridViewCellStyle12.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle12.SelectionBackColor = System.Drawing.Color.White
        DataGridViewCellStyle12.SelectionForeColor = System.Drawing.Color.Black
        Me.col_address1.DefaultCellStyle = DataGridViewCellStyle12
        Me.col_address1.HeaderText = "住所"
        Me.col_address1.Name = "col_address1"
        Me.col_address1.ReadOnly = True
        Me.col_address1.Width = 200
        '
        'col_address2
        '
        Me.col_address2.DataPropertyName = "ADDRESS2"
        DataGridViewCellStyle13.BackColor = System.Drawing.Color.White
        DataGridViewCellStyle13.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle13.SelectionBackColor = System.Drawing.Color.White
        DataGridViewCellStyle13.SelectionForeColor = System.Drawing.Color.Black
        Me.col_address2.DefaultCellStyle = DataGridViewCellStyle13
        Me.col_address2.HeaderText = "マンション名など"
        Me.col_address2.Name = "col_address2"
        Me.col_address2.ReadOnly = True
        Me.col_address2.Width = 120
        '
        'col_phone
        '
        Me.col_phone.DataPropertyName = "PHONE"
        DataGridViewCellStyle16.BackColor = System.Drawing.Color.White
        DataGridViewCellStyle16.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle16.SelectionBackColor = System.Drawing.Color.White
        DataGridViewCellStyle16.SelectionForeColor = System.Drawing.Color.Black
        Me.col_phone.DefaultCellStyle = DataGridViewCellStyle16
        Me.col_phone.HeaderText = "電話番号1"
        Me.col_phone.Name = "col_phone"
        Me.col_phone.ReadOnly = True
        '
        'Column10
        '
        Me.Column10.DataPropertyName = "FAX"
        DataGridViewCellStyle17.BackColor = System.Drawing.Color.White
        DataGridViewCellStyle17.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle17.SelectionBackColor = System.Drawing.Color.White
        DataGridViewCellStyle17.SelectionForeColor = System.Drawing.Color.Black
        Me.Column10.DefaultCellStyle = DataGridViewCellStyle17
        Me.Column10.HeaderText = "FAX"
        Me.Column10.Name = "Column10"
        Me.Column10.ReadOnly = True
        '
        'col_zip_code
        '
        Me.col_zip_code.DataPropertyName = "ZIP_CODE"
        Me.col_zip_code.HeaderText = "非表示郵便番号"
        Me.col_zip_code.Name = "col_zip_code"
        Me.col_zip_code.Visible = False
        '
        'col_corporation_kind
        '
        Me.col_corporation_kind.DataPropertyName = "CORPORATION_KIND"
        Me.col_corporation_kind.HeaderText = "非表示個人法人"
        Me.col_corporation_kind.Name = "col_corporation_kind"
        Me.col_corporation_kind.Visible = False
        '
        'Label1
        '
        Me.Label1.ForeColor = System.Drawing.Color.Red
        Me.Label1.Location = New System.Drawing.Point(16, 11)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(280, 16)
        Me.Label1.TabIndex = 12
        Me.Label1.Text = "※顧客情報の修正は、「詳細」ボタンから行えます。"
        '
        'lbl_searchSQL
        '
        Me.lbl_searchSQL.AutoSize = True
        Me.lbl_searchSQL.Location = New System.Drawing.Point(734, 281)
        Me.lbl_searchSQL.Name = "lbl_searchSQL"
        Me.lbl_searchSQL.Size = New System.Drawing.Size(0, 12)
        Me.lbl_searchSQL.TabIndex = 20
        Me.lbl_searchSQL.Visible = False
        '
        'lbl_SearchCondition
        '
        Me.lbl_SearchCondition.AutoSize = True
        Me.lbl_SearchCondition.Location = New System.Drawing.Point(38, 660)
        Me.lbl_SearchCondition.Name = "lbl_SearchCondition"
        Me.lbl_SearchCondition.Size = New System.Drawing.Size(104, 12)
        Me.lbl_SearchCondition.TabIndex = 21
        Me.lbl_SearchCondition.Text = "lbl_SearchCondition"
        Me.lbl_SearchCondition.Visible = False
        '
        'SaveFDlg
        '
        Me.SaveFDlg.Filter = "Excel 97-2003ブック(*.xls)|*.xls"
        '
        'btn_total
        '
        Me.btn_total.BackColor = System.Drawing.Color.Gainsboro
        Me.btn_total.Location = New System.Drawing.Point(841, 77)
        Me.btn_total.Name = "btn_total"
        Me.btn_total.Size = New System.Drawing.Size(104, 24)
        Me.btn_total.TabIndex = 22
        Me.btn_total.Text = "合計表示する"
        Me.btn_total.UseVisualStyleBackColor = False
        '
        'Label7
        '
        Me.Label7.Location = New System.Drawing.Point(491, 80)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(262, 22)
        Me.Label7.TabIndex = 23
        Me.Label7.Text = "この検索結果の受注金額合計を表示しますか？"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label8
        '
        Me.Label8.Location = New System.Drawing.Point(805, 113)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(36, 22)
        Me.Label8.TabIndex = 24
        Me.Label8.Text = "合計："
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbl_total
        '
        Me.lbl_total.Location = New System.Drawing.Point(842, 113)
        Me.lbl_total.Name = "lbl_total"
        Me.lbl_total.Size = New System.Drawing.Size(100, 22)
        Me.lbl_total.TabIndex = 25
        Me.lbl_total.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbl_SearchString
        '
        Me.lbl_SearchString.AutoSize = True
        Me.lbl_SearchString.Location = New System.Drawing.Point(184, 660)
        Me.lbl_SearchString.Name = "lbl_SearchString"
        Me.lbl_SearchString.Size = New System.Drawing.Size(86, 12)
        Me.lbl_SearchString.TabIndex = 26
        Me.lbl_SearchString.Text = "lbl_SearchString"
        Me.lbl_SearchString.Visible = False
        '
        'Label20
        '
        Me.Label20.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label20.Location = New System.Drawing.Point(392, 636)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(212, 16)
        Me.Label20.TabIndex = 27
        Me.Label20.Text = "チェックを入れた顧客をラベル出力しますか？"
        Me.Label20.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'btn_label_print
        '
        Me.btn_label_print.BackColor = System.Drawing.Color.Gainsboro
        Me.btn_label_print.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btn_label_print.Location = New System.Drawing.Point(704, 632)
        Me.btn_label_print.Name = "btn_label_print"
        Me.btn_label_print.Size = New System.Drawing.Size(178, 24)
        Me.btn_label_print.TabIndex = 28
        Me.btn_label_print.Text = "はがき・ラベル出力"
        Me.btn_label_print.UseVisualStyleBackColor = False
        '
        'Label21
        '
        Me.Label21.Location = New System.Drawing.Point(491, 148)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(223, 24)
        Me.Label21.TabIndex = 29
        Me.Label21.Text = "この検索結果のランクを一括変更しますか？"
        Me.Label21.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'cmb_cus_rank
        '
        Me.cmb_cus_rank.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmb_cus_rank.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cmb_cus_rank.Items.AddRange(New Object() {""})
        Me.cmb_cus_rank.Location = New System.Drawing.Point(827, 148)
        Me.cmb_cus_rank.Name = "cmb_cus_rank"
        Me.cmb_cus_rank.Size = New System.Drawing.Size(45, 24)
        Me.cmb_cus_rank.TabIndex = 247
        '
        'btn_upd_rank
        '
        Me.btn_upd_rank.BackColor = System.Drawing.Color.Gainsboro
        Me.btn_upd_rank.Enabled = False
        Me.btn_upd_rank.Location = New System.Drawing.Point(875, 147)
        Me.btn_upd_rank.Name = "btn_upd_rank"
        Me.btn_upd_rank.Size = New System.Drawing.Size(70, 24)
        Me.btn_upd_rank.TabIndex = 248
        Me.btn_upd_rank.Text = "一括変更"
        Me.btn_upd_rank.UseVisualStyleBackColor = False
        '
        'Label22
        '
        Me.Label22.Location = New System.Drawing.Point(491, 179)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(82, 24)
        Me.Label22.TabIndex = 249
        Me.Label22.Text = "この検索結果の"
        Me.Label22.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'cmb_attribute
        '
        Me.cmb_attribute.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmb_attribute.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cmb_attribute.Items.AddRange(New Object() {"", "○"})
        Me.cmb_attribute.Location = New System.Drawing.Point(827, 179)
        Me.cmb_attribute.Name = "cmb_attribute"
        Me.cmb_attribute.Size = New System.Drawing.Size(45, 24)
        Me.cmb_attribute.TabIndex = 250
        '
        'btn_upd_attribute
        '
        Me.btn_upd_attribute.BackColor = System.Drawing.Color.Gainsboro
        Me.btn_upd_attribute.Enabled = False
        Me.btn_upd_attribute.Location = New System.Drawing.Point(875, 179)
        Me.btn_upd_attribute.Name = "btn_upd_attribute"
        Me.btn_upd_attribute.Size = New System.Drawing.Size(70, 24)
        Me.btn_upd_attribute.TabIndex = 251
        Me.btn_upd_attribute.Text = "一括変更"
        Me.btn_upd_attribute.UseVisualStyleBackColor = False
        '
        'btn_to_search_condition
        '
        Me.btn_to_search_condition.BackColor = System.Drawing.Color.Gainsboro
        Me.btn_to_search_condition.Location = New System.Drawing.Point(225, 2)
        Me.btn_to_search_condition.Name = "btn_to_search_condition"
        Me.btn_to_search_condition.Size = New System.Drawing.Size(121, 36)
        Me.btn_to_search_condition.TabIndex = 252
        Me.btn_to_search_condition.Text = "高度な検索へ"
        Me.btn_to_search_condition.UseVisualStyleBackColor = False
        '
        'pic_rogo
        '
        Me.pic_rogo.BackgroundImage = My.Resources.Resources.head_rogo_a
        Me.pic_rogo.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.pic_rogo.Location = New System.Drawing.Point(730, 0)
        Me.pic_rogo.Name = "pic_rogo"
        Me.pic_rogo.Size = New System.Drawing.Size(241, 44)
        Me.pic_rogo.TabIndex = 19
        Me.pic_rogo.TabStop = False
        '
        'btn_ToCustomerMenu
        '
        Me.btn_ToCustomerMenu.BackgroundImage = My.Resources.Resources.to_a
        Me.btn_ToCustomerMenu.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.btn_ToCustomerMenu.Location = New System.Drawing.Point(24, 2)
        Me.btn_ToCustomerMenu.Name = "btn_ToCustomerMenu"
        Me.btn_ToCustomerMenu.Size = New System.Drawing.Size(184, 36)
        Me.btn_ToCustomerMenu.TabIndex = 5
        '
        'btn_intr_csv
        '
        Me.btn_intr_csv.BackColor = System.Drawing.Color.Gainsboro
        Me.btn_intr_csv.Enabled = False
        Me.btn_intr_csv.Location = New System.Drawing.Point(704, 660)
        Me.btn_intr_csv.Name = "btn_intr_csv"
        Me.btn_intr_csv.Size = New System.Drawing.Size(178, 24)
        Me.btn_intr_csv.TabIndex = 254
        Me.btn_intr_csv.Text = "紹介者・顧客一覧ＣＳＶ出力"
        Me.btn_intr_csv.UseVisualStyleBackColor = False
        '
        'Label28
        '
        Me.Label28.Location = New System.Drawing.Point(392, 664)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(306, 16)
        Me.Label28.TabIndex = 253
        Me.Label28.Text = "チェックを入れた顧客が紹介した顧客をＣＳＶ出力しますか？"
        Me.Label28.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'SaveCsvDlg
        '
        Me.SaveCsvDlg.Filter = "CSVファイル(*.csv)|*.csv"
        '
        'Label13
        '
        Me.Label13.Location = New System.Drawing.Point(718, 179)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(117, 24)
        Me.Label13.TabIndex = 255
        Me.Label13.Text = "を一括変更しますか？"
        Me.Label13.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'cmb_attribute_type
        '
        Me.cmb_attribute_type.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmb_attribute_type.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cmb_attribute_type.Items.AddRange(New Object() {""})
        Me.cmb_attribute_type.Location = New System.Drawing.Point(574, 179)
        Me.cmb_attribute_type.Name = "cmb_attribute_type"
        Me.cmb_attribute_type.Size = New System.Drawing.Size(140, 24)
        Me.cmb_attribute_type.TabIndex = 256
        '
        'txt_day
        '
        Me.txt_day.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt_day.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txt_day.LmitType = SybeRio.LimitTextBox.num_LmitType.NUMERIC
        Me.txt_day.Location = New System.Drawing.Point(474, 15)
        Me.txt_day.MaxLength = 3
        Me.txt_day.Name = "txt_day"
        Me.txt_day.Size = New System.Drawing.Size(63, 23)
        Me.txt_day.TabIndex = 8
        Me.txt_day.Visible = False
        '
        'frm_customer_search
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 12)
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(200, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(973, 735)
        Me.ControlBox = False
        Me.Controls.Add(Me.cmb_attribute_type)
        Me.Controls.Add(Me.cmb_attribute)
        Me.Controls.Add(Me.Label13)
        Me.Controls.Add(Me.btn_intr_csv)
        Me.Controls.Add(Me.Label28)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.lbl_total)
        Me.Controls.Add(Me.btn_to_search_condition)
        Me.Controls.Add(Me.btn_upd_attribute)
        Me.Controls.Add(Me.Label22)
        Me.Controls.Add(Me.btn_upd_rank)
        Me.Controls.Add(Me.cmb_cus_rank)
        Me.Controls.Add(Me.Label21)
        Me.Controls.Add(Me.btn_label_print)
        Me.Controls.Add(Me.Label20)
        Me.Controls.Add(Me.lbl_SearchString)
        Me.Controls.Add(Me.txt_day)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.btn_total)
        Me.Controls.Add(Me.lbl_SearchCondition)
        Me.Controls.Add(Me.lbl_searchSQL)
        Me.Controls.Add(Me.pic_rogo)
        Me.Controls.Add(Me.GroupBox3)
        Me.Controls.Add(Me.btn_print)
        Me.Controls.Add(Me.Label12)
        Me.Controls.Add(Me.btn_csv)
        Me.Controls.Add(Me.Label11)
        Me.Controls.Add(Me.btn_uncheck)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.btn_check)
        Me.Controls.Add(Me.Label10)
        Me.Controls.Add(Me.btn_condition_regist)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.grp_search_2)
        Me.Controls.Add(Me.grp_search_1)
        Me.Controls.Add(Me.btn_ToCustomerMenu)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frm_customer_search"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.TransparencyKey = System.Drawing.Color.FromArgb(CType(CType(200, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.grp_search_1.ResumeLayout(False)
        Me.grp_search_1.PerformLayout()
        Me.grp_search_2.ResumeLayout(False)
        Me.GroupBox3.ResumeLayout(False)
        CType(Me.dg_search, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pic_rogo, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
