Partial Public Class frm_search_condition_backup
    Inherits System.Windows.Forms.Form

#Region " Windows フォーム デザイナで生成されたコード "

    'メモ: 以下のプロシージャは Windows フォーム デザイナで必要です。
    'Windows フォーム デザイナを使用して変更できます。  
    'コード エディタを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponentPart3()
        '
        'txt_Common_zip_code_top_2
        '
        Me.txt_Common_zip_code_top_2.Location = New System.Drawing.Point(209, 131)
        Me.txt_Common_zip_code_top_2.MaxLength = 3
        Me.txt_Common_zip_code_top_2.Name = "txt_Common_zip_code_top_2"
        Me.txt_Common_zip_code_top_2.Size = New System.Drawing.Size(44, 19)
        Me.txt_Common_zip_code_top_2.TabIndex = 193
        Me.txt_Common_zip_code_top_2.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txt_Common_zip_code_top_2.Visible = False
        '
        'txt_Common_fax_top_2
        '
        Me.txt_Common_fax_top_2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt_Common_fax_top_2.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txt_Common_fax_top_2.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txt_Common_fax_top_2.LmitType = LimitTextBox.num_LmitType.NUMERIC
        Me.txt_Common_fax_top_2.Location = New System.Drawing.Point(209, 251)
        Me.txt_Common_fax_top_2.MaxLength = 5
        Me.txt_Common_fax_top_2.Name = "txt_Common_fax_top_2"
        Me.txt_Common_fax_top_2.Size = New System.Drawing.Size(35, 19)
        Me.txt_Common_fax_top_2.TabIndex = 208
        Me.txt_Common_fax_top_2.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txt_Common_fax_top_2.Visible = False
        '
        'txt_Common_zip_code_bottom_2
        '
        Me.txt_Common_zip_code_bottom_2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt_Common_zip_code_bottom_2.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txt_Common_zip_code_bottom_2.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txt_Common_zip_code_bottom_2.LmitType = LimitTextBox.num_LmitType.NUMERIC
        Me.txt_Common_zip_code_bottom_2.Location = New System.Drawing.Point(269, 131)
        Me.txt_Common_zip_code_bottom_2.MaxLength = 4
        Me.txt_Common_zip_code_bottom_2.Name = "txt_Common_zip_code_bottom_2"
        Me.txt_Common_zip_code_bottom_2.Size = New System.Drawing.Size(52, 19)
        Me.txt_Common_zip_code_bottom_2.TabIndex = 194
        Me.txt_Common_zip_code_bottom_2.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txt_Common_zip_code_bottom_2.Visible = False
        '
        'lbl_Common_fax_hihun2_2
        '
        Me.lbl_Common_fax_hihun2_2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_Common_fax_hihun2_2.Location = New System.Drawing.Point(295, 251)
        Me.lbl_Common_fax_hihun2_2.Name = "lbl_Common_fax_hihun2_2"
        Me.lbl_Common_fax_hihun2_2.Size = New System.Drawing.Size(16, 19)
        Me.lbl_Common_fax_hihun2_2.TabIndex = 212
        Me.lbl_Common_fax_hihun2_2.Text = "-"
        Me.lbl_Common_fax_hihun2_2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lbl_Common_fax_hihun2_2.Visible = False
        '
        'lbl_Common_zip_code_hihun_2
        '
        Me.lbl_Common_zip_code_hihun_2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_Common_zip_code_hihun_2.Location = New System.Drawing.Point(253, 131)
        Me.lbl_Common_zip_code_hihun_2.Name = "lbl_Common_zip_code_hihun_2"
        Me.lbl_Common_zip_code_hihun_2.Size = New System.Drawing.Size(16, 19)
        Me.lbl_Common_zip_code_hihun_2.TabIndex = 202
        Me.lbl_Common_zip_code_hihun_2.Text = "-"
        Me.lbl_Common_zip_code_hihun_2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lbl_Common_zip_code_hihun_2.Visible = False
        '
        'lbl_Common_fax_hihun1_2
        '
        Me.lbl_Common_fax_hihun1_2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_Common_fax_hihun1_2.Location = New System.Drawing.Point(244, 251)
        Me.lbl_Common_fax_hihun1_2.Name = "lbl_Common_fax_hihun1_2"
        Me.lbl_Common_fax_hihun1_2.Size = New System.Drawing.Size(16, 19)
        Me.lbl_Common_fax_hihun1_2.TabIndex = 211
        Me.lbl_Common_fax_hihun1_2.Text = "-"
        Me.lbl_Common_fax_hihun1_2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lbl_Common_fax_hihun1_2.Visible = False
        '
        'txt_Common_address1_2
        '
        Me.txt_Common_address1_2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt_Common_address1_2.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txt_Common_address1_2.Location = New System.Drawing.Point(209, 154)
        Me.txt_Common_address1_2.MaxLength = 300
        Me.txt_Common_address1_2.Name = "txt_Common_address1_2"
        Me.txt_Common_address1_2.Size = New System.Drawing.Size(176, 19)
        Me.txt_Common_address1_2.TabIndex = 195
        Me.txt_Common_address1_2.Visible = False
        '
        'txt_Common_mobile_bottom_2
        '
        Me.txt_Common_mobile_bottom_2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt_Common_mobile_bottom_2.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txt_Common_mobile_bottom_2.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txt_Common_mobile_bottom_2.LmitType = LimitTextBox.num_LmitType.NUMERIC
        Me.txt_Common_mobile_bottom_2.Location = New System.Drawing.Point(311, 227)
        Me.txt_Common_mobile_bottom_2.MaxLength = 4
        Me.txt_Common_mobile_bottom_2.Name = "txt_Common_mobile_bottom_2"
        Me.txt_Common_mobile_bottom_2.Size = New System.Drawing.Size(35, 19)
        Me.txt_Common_mobile_bottom_2.TabIndex = 205
        Me.txt_Common_mobile_bottom_2.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txt_Common_mobile_bottom_2.Visible = False
        '
        'txt_Common_address2_2
        '
        Me.txt_Common_address2_2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt_Common_address2_2.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txt_Common_address2_2.Location = New System.Drawing.Point(209, 177)
        Me.txt_Common_address2_2.MaxLength = 150
        Me.txt_Common_address2_2.Name = "txt_Common_address2_2"
        Me.txt_Common_address2_2.Size = New System.Drawing.Size(176, 19)
        Me.txt_Common_address2_2.TabIndex = 196
        Me.txt_Common_address2_2.Visible = False
        '
        'txt_Common_mobile_middle_2
        '
        Me.txt_Common_mobile_middle_2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt_Common_mobile_middle_2.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txt_Common_mobile_middle_2.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txt_Common_mobile_middle_2.LmitType = LimitTextBox.num_LmitType.NUMERIC
        Me.txt_Common_mobile_middle_2.Location = New System.Drawing.Point(260, 227)
        Me.txt_Common_mobile_middle_2.MaxLength = 4
        Me.txt_Common_mobile_middle_2.Name = "txt_Common_mobile_middle_2"
        Me.txt_Common_mobile_middle_2.Size = New System.Drawing.Size(35, 19)
        Me.txt_Common_mobile_middle_2.TabIndex = 204
        Me.txt_Common_mobile_middle_2.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txt_Common_mobile_middle_2.Visible = False
        '
        'txt_Common_phone_hihun1_2
        '
        Me.txt_Common_phone_hihun1_2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt_Common_phone_hihun1_2.Location = New System.Drawing.Point(244, 202)
        Me.txt_Common_phone_hihun1_2.Name = "txt_Common_phone_hihun1_2"
        Me.txt_Common_phone_hihun1_2.Size = New System.Drawing.Size(16, 19)
        Me.txt_Common_phone_hihun1_2.TabIndex = 200
        Me.txt_Common_phone_hihun1_2.Text = "-"
        Me.txt_Common_phone_hihun1_2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.txt_Common_phone_hihun1_2.Visible = False
        '
        'txt_Common_mobile_top_2
        '
        Me.txt_Common_mobile_top_2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt_Common_mobile_top_2.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txt_Common_mobile_top_2.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txt_Common_mobile_top_2.LmitType = LimitTextBox.num_LmitType.NUMERIC
        Me.txt_Common_mobile_top_2.Location = New System.Drawing.Point(209, 227)
        Me.txt_Common_mobile_top_2.MaxLength = 5
        Me.txt_Common_mobile_top_2.Name = "txt_Common_mobile_top_2"
        Me.txt_Common_mobile_top_2.Size = New System.Drawing.Size(35, 19)
        Me.txt_Common_mobile_top_2.TabIndex = 203
        Me.txt_Common_mobile_top_2.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txt_Common_mobile_top_2.Visible = False
        '
        'txt_Common_phone_hihun2_2
        '
        Me.txt_Common_phone_hihun2_2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt_Common_phone_hihun2_2.Location = New System.Drawing.Point(295, 202)
        Me.txt_Common_phone_hihun2_2.Name = "txt_Common_phone_hihun2_2"
        Me.txt_Common_phone_hihun2_2.Size = New System.Drawing.Size(16, 19)
        Me.txt_Common_phone_hihun2_2.TabIndex = 201
        Me.txt_Common_phone_hihun2_2.Text = "-"
        Me.txt_Common_phone_hihun2_2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.txt_Common_phone_hihun2_2.Visible = False
        '
        'lbl_Common_mobile_hihun2_2
        '
        Me.lbl_Common_mobile_hihun2_2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_Common_mobile_hihun2_2.Location = New System.Drawing.Point(295, 227)
        Me.lbl_Common_mobile_hihun2_2.Name = "lbl_Common_mobile_hihun2_2"
        Me.lbl_Common_mobile_hihun2_2.Size = New System.Drawing.Size(16, 19)
        Me.lbl_Common_mobile_hihun2_2.TabIndex = 207
        Me.lbl_Common_mobile_hihun2_2.Text = "-"
        Me.lbl_Common_mobile_hihun2_2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lbl_Common_mobile_hihun2_2.Visible = False
        '
        'txt_Common_phone_top_2
        '
        Me.txt_Common_phone_top_2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt_Common_phone_top_2.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txt_Common_phone_top_2.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txt_Common_phone_top_2.LmitType = LimitTextBox.num_LmitType.NUMERIC
        Me.txt_Common_phone_top_2.Location = New System.Drawing.Point(209, 202)
        Me.txt_Common_phone_top_2.MaxLength = 5
        Me.txt_Common_phone_top_2.Name = "txt_Common_phone_top_2"
        Me.txt_Common_phone_top_2.Size = New System.Drawing.Size(35, 19)
        Me.txt_Common_phone_top_2.TabIndex = 197
        Me.txt_Common_phone_top_2.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txt_Common_phone_top_2.Visible = False
        '
        'lbl_Common_mobile_hihun1_2
        '
        Me.lbl_Common_mobile_hihun1_2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_Common_mobile_hihun1_2.Location = New System.Drawing.Point(244, 227)
        Me.lbl_Common_mobile_hihun1_2.Name = "lbl_Common_mobile_hihun1_2"
        Me.lbl_Common_mobile_hihun1_2.Size = New System.Drawing.Size(16, 19)
        Me.lbl_Common_mobile_hihun1_2.TabIndex = 206
        Me.lbl_Common_mobile_hihun1_2.Text = "-"
        Me.lbl_Common_mobile_hihun1_2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lbl_Common_mobile_hihun1_2.Visible = False
        '
        'txt_Common_phone_middle_2
        '
        Me.txt_Common_phone_middle_2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt_Common_phone_middle_2.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txt_Common_phone_middle_2.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txt_Common_phone_middle_2.LmitType = LimitTextBox.num_LmitType.NUMERIC
        Me.txt_Common_phone_middle_2.Location = New System.Drawing.Point(260, 202)
        Me.txt_Common_phone_middle_2.MaxLength = 4
        Me.txt_Common_phone_middle_2.Name = "txt_Common_phone_middle_2"
        Me.txt_Common_phone_middle_2.Size = New System.Drawing.Size(35, 19)
        Me.txt_Common_phone_middle_2.TabIndex = 198
        Me.txt_Common_phone_middle_2.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txt_Common_phone_middle_2.Visible = False
        '
        'txt_Common_phone_bottom_2
        '
        Me.txt_Common_phone_bottom_2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt_Common_phone_bottom_2.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txt_Common_phone_bottom_2.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txt_Common_phone_bottom_2.LmitType = LimitTextBox.num_LmitType.NUMERIC
        Me.txt_Common_phone_bottom_2.Location = New System.Drawing.Point(311, 202)
        Me.txt_Common_phone_bottom_2.MaxLength = 4
        Me.txt_Common_phone_bottom_2.Name = "txt_Common_phone_bottom_2"
        Me.txt_Common_phone_bottom_2.Size = New System.Drawing.Size(35, 19)
        Me.txt_Common_phone_bottom_2.TabIndex = 199
        Me.txt_Common_phone_bottom_2.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txt_Common_phone_bottom_2.Visible = False
        '
        'cmb_Common3
        '
        Me.cmb_Common3.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmb_Common3.Enabled = False
        Me.cmb_Common3.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cmb_Common3.Items.AddRange(New Object() {"氏名", "カナ", "郵便番号", "お客様住所", "マンション名など", "電話番号1", "電話番号2", "FAX", "メールアドレス", "生年月日", "性別", "個人法人種別", "ランク", "担当者", "顧客認識番号", "受注金額累計"})
        Me.cmb_Common3.Location = New System.Drawing.Point(20, 57)
        Me.cmb_Common3.Name = "cmb_Common3"
        Me.cmb_Common3.Size = New System.Drawing.Size(105, 20)
        Me.cmb_Common3.TabIndex = 22
        '
        'lbl_day_1
        '
        Me.lbl_day_1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_day_1.Location = New System.Drawing.Point(179, 295)
        Me.lbl_day_1.Name = "lbl_day_1"
        Me.lbl_day_1.Size = New System.Drawing.Size(16, 20)
        Me.lbl_day_1.TabIndex = 190
        Me.lbl_day_1.Text = "日"
        Me.lbl_day_1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lbl_day_1.Visible = False
        '
        'cmb_Common2
        '
        Me.cmb_Common2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmb_Common2.Enabled = False
        Me.cmb_Common2.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cmb_Common2.Items.AddRange(New Object() {"氏名", "カナ", "郵便番号", "お客様住所", "マンション名など", "電話番号1", "電話番号2", "FAX", "メールアドレス", "生年月日", "性別", "個人法人種別", "ランク", "担当者", "顧客認識番号", "受注金額累計"})
        Me.cmb_Common2.Location = New System.Drawing.Point(20, 36)
        Me.cmb_Common2.Name = "cmb_Common2"
        Me.cmb_Common2.Size = New System.Drawing.Size(105, 20)
        Me.cmb_Common2.TabIndex = 21
        '
        'lbl_month_1
        '
        Me.lbl_month_1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_month_1.Location = New System.Drawing.Point(126, 295)
        Me.lbl_month_1.Name = "lbl_month_1"
        Me.lbl_month_1.Size = New System.Drawing.Size(16, 20)
        Me.lbl_month_1.TabIndex = 189
        Me.lbl_month_1.Text = "月"
        Me.lbl_month_1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lbl_month_1.Visible = False
        '
        'cmb_Common1
        '
        Me.cmb_Common1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmb_Common1.Enabled = False
        Me.cmb_Common1.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cmb_Common1.Items.AddRange(New Object() {"氏名", "カナ", "郵便番号", "お客様住所", "マンション名など", "電話番号1", "電話番号2", "FAX", "メールアドレス", "生年月日", "性別", "個人法人種別", "ランク", "担当者", "顧客認識番号", "受注金額累計"})
        Me.cmb_Common1.Location = New System.Drawing.Point(20, 15)
        Me.cmb_Common1.Name = "cmb_Common1"
        Me.cmb_Common1.Size = New System.Drawing.Size(105, 20)
        Me.cmb_Common1.TabIndex = 20
        '
        'lbl_year_1
        '
        Me.lbl_year_1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_year_1.Location = New System.Drawing.Point(71, 295)
        Me.lbl_year_1.Name = "lbl_year_1"
        Me.lbl_year_1.Size = New System.Drawing.Size(16, 20)
        Me.lbl_year_1.TabIndex = 188
        Me.lbl_year_1.Text = "年"
        Me.lbl_year_1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lbl_year_1.Visible = False
        '
        'cmb_day_1
        '
        Me.cmb_day_1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmb_day_1.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cmb_day_1.Items.AddRange(New Object() {"", "01", "02", "03", "04", "05", "06", "07", "08", "09", "10", "11", "12", "13", "14", "15", "16", "17", "18", "19", "20", "21", "22", "23", "24", "25", "26", "27", "28", "29", "30", "31"})
        Me.cmb_day_1.Location = New System.Drawing.Point(143, 295)
        Me.cmb_day_1.Name = "cmb_day_1"
        Me.cmb_day_1.Size = New System.Drawing.Size(35, 20)
        Me.cmb_day_1.TabIndex = 183
        Me.cmb_day_1.Visible = False
        '
        'cmb_month_1
        '
        Me.cmb_month_1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmb_month_1.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cmb_month_1.Items.AddRange(New Object() {"", "01", "02", "03", "04", "05", "06", "07", "08", "09", "10", "11", "12"})
        Me.cmb_month_1.Location = New System.Drawing.Point(87, 295)
        Me.cmb_month_1.Name = "cmb_month_1"
        Me.cmb_month_1.Size = New System.Drawing.Size(38, 20)
        Me.cmb_month_1.TabIndex = 182
        Me.cmb_month_1.Visible = False
        '
        'cmb_Common_Condition3
        '
        Me.cmb_Common_Condition3.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmb_Common_Condition3.Enabled = False
        Me.cmb_Common_Condition3.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cmb_Common_Condition3.Items.AddRange(New Object() {"を含む", "を含まない", "である", "でない", "以上", "以下"})
        Me.cmb_Common_Condition3.Location = New System.Drawing.Point(306, 55)
        Me.cmb_Common_Condition3.Name = "cmb_Common_Condition3"
        Me.cmb_Common_Condition3.Size = New System.Drawing.Size(84, 20)
        Me.cmb_Common_Condition3.TabIndex = 12
        '
        'cmb_year_1
        '
        Me.cmb_year_1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmb_year_1.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cmb_year_1.Items.AddRange(New Object() {"1900", "1901", "1902", "1903", "1904", "1905", "1906", "1907", "1908", "1909", "1910", "1911", "1912", "1913", "1914", "1915", "1916", "1917", "1918", "1919", "1920", "1921", "1922", "1923", "1924", "1925", "1926", "1927", "1928", "1929", "1930", "1931", "1932", "1933", "1934", "1935", "1936", "1937", "1938", "1939", "1940", "1941", "1942", "1943", "1944", "1945", "1946", "1947", "1948", "1949", "1950", "1951", "1952", "1953", "1954", "1955", "1956", "1957", "1958", "1959", "1960", "1961", "1962", "1963", "1964", "1965", "1966", "1967", "1968", "1969", "1970", "1971", "1972", "1973", "1974", "1975", "1976", "1977", "1978", "1979", "1980", "1981", "1982", "1983", "1984", "1985", "1986", "1987", "1988", "1989", "1990", "1991", "1992", "1993", "1994", "1995", "1996", "1997", "1998", "1999", "2000", "2001", "2002", "2003", "2004", "2005", "2006", "2007"})
        Me.cmb_year_1.Location = New System.Drawing.Point(20, 295)
        Me.cmb_year_1.Name = "cmb_year_1"
        Me.cmb_year_1.Size = New System.Drawing.Size(51, 20)
        Me.cmb_year_1.TabIndex = 181
        Me.cmb_year_1.Visible = False
        '
        'cmb_Common_Condition2
        '
        Me.cmb_Common_Condition2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmb_Common_Condition2.Enabled = False
        Me.cmb_Common_Condition2.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cmb_Common_Condition2.Items.AddRange(New Object() {"を含む", "を含まない", "である", "でない", "以上", "以下"})
        Me.cmb_Common_Condition2.Location = New System.Drawing.Point(306, 35)
        Me.cmb_Common_Condition2.Name = "cmb_Common_Condition2"
        Me.cmb_Common_Condition2.Size = New System.Drawing.Size(84, 20)
        Me.cmb_Common_Condition2.TabIndex = 9
        '
        'cmb_sex_1
        '
        Me.cmb_sex_1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmb_sex_1.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cmb_sex_1.Items.AddRange(New Object() {"男", "女"})
        Me.cmb_sex_1.Location = New System.Drawing.Point(20, 321)
        Me.cmb_sex_1.Name = "cmb_sex_1"
        Me.cmb_sex_1.Size = New System.Drawing.Size(75, 20)
        Me.cmb_sex_1.TabIndex = 184
        Me.cmb_sex_1.Visible = False
        '
        'cmb_kind_1
        '
        Me.cmb_kind_1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmb_kind_1.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cmb_kind_1.Items.AddRange(New Object() {"法人", "個人", "すべて"})
        Me.cmb_kind_1.Location = New System.Drawing.Point(20, 347)
        Me.cmb_kind_1.Name = "cmb_kind_1"
        Me.cmb_kind_1.Size = New System.Drawing.Size(75, 20)
        Me.cmb_kind_1.TabIndex = 185
        Me.cmb_kind_1.Visible = False
        '
        'cmb_Common_Condition1
        '
        Me.cmb_Common_Condition1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmb_Common_Condition1.Enabled = False
        Me.cmb_Common_Condition1.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cmb_Common_Condition1.Items.AddRange(New Object() {"を含む", "を含まない", "である", "でない", "以上", "以下"})
        Me.cmb_Common_Condition1.Location = New System.Drawing.Point(306, 14)
        Me.cmb_Common_Condition1.Name = "cmb_Common_Condition1"
        Me.cmb_Common_Condition1.Size = New System.Drawing.Size(84, 20)
        Me.cmb_Common_Condition1.TabIndex = 6
        '
        'txt_Common_mail_bottom_1
        '
        Me.txt_Common_mail_bottom_1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt_Common_mail_bottom_1.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txt_Common_mail_bottom_1.ImeMode = System.Windows.Forms.ImeMode.Alpha
        Me.txt_Common_mail_bottom_1.LmitType = LimitTextBox.num_LmitType.MAIL
        Me.txt_Common_mail_bottom_1.Location = New System.Drawing.Point(97, 271)
        Me.txt_Common_mail_bottom_1.MaxLength = 50
        Me.txt_Common_mail_bottom_1.Name = "txt_Common_mail_bottom_1"
        Me.txt_Common_mail_bottom_1.Size = New System.Drawing.Size(99, 19)
        Me.txt_Common_mail_bottom_1.TabIndex = 179
        Me.txt_Common_mail_bottom_1.Visible = False
        '
        'chk_Common3
        '
        Me.chk_Common3.Location = New System.Drawing.Point(4, 57)
        Me.chk_Common3.Name = "chk_Common3"
        Me.chk_Common3.Size = New System.Drawing.Size(16, 21)
        Me.chk_Common3.TabIndex = 2
        '
        'txt_Common_mail_top_1
        '
        Me.txt_Common_mail_top_1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt_Common_mail_top_1.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txt_Common_mail_top_1.ImeMode = System.Windows.Forms.ImeMode.Alpha
        Me.txt_Common_mail_top_1.LmitType = LimitTextBox.num_LmitType.MAIL
        Me.txt_Common_mail_top_1.Location = New System.Drawing.Point(20, 271)
        Me.txt_Common_mail_top_1.MaxLength = 50
        Me.txt_Common_mail_top_1.Name = "txt_Common_mail_top_1"
        Me.txt_Common_mail_top_1.Size = New System.Drawing.Size(57, 19)
        Me.txt_Common_mail_top_1.TabIndex = 178
        Me.txt_Common_mail_top_1.Visible = False
        '
        'chk_Common2
        '
        Me.chk_Common2.Location = New System.Drawing.Point(4, 36)
        Me.chk_Common2.Name = "chk_Common2"
        Me.chk_Common2.Size = New System.Drawing.Size(18, 21)
        Me.chk_Common2.TabIndex = 1
        '
        'lbl_Common_at_1
        '
        Me.lbl_Common_at_1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_Common_at_1.Location = New System.Drawing.Point(77, 271)
        Me.lbl_Common_at_1.Name = "lbl_Common_at_1"
        Me.lbl_Common_at_1.Size = New System.Drawing.Size(20, 19)
        Me.lbl_Common_at_1.TabIndex = 180
        Me.lbl_Common_at_1.Text = "@"
        Me.lbl_Common_at_1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lbl_Common_at_1.Visible = False
        '
        'txt_Common_name_1
        '
        Me.txt_Common_name_1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt_Common_name_1.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txt_Common_name_1.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.txt_Common_name_1.Location = New System.Drawing.Point(20, 83)
        Me.txt_Common_name_1.MaxLength = 40
        Me.txt_Common_name_1.Name = "txt_Common_name_1"
        Me.txt_Common_name_1.Size = New System.Drawing.Size(176, 19)
        Me.txt_Common_name_1.TabIndex = 16
        Me.txt_Common_name_1.Visible = False
        '
        'chk_Common1
        '
        Me.chk_Common1.Location = New System.Drawing.Point(4, 15)
        Me.chk_Common1.Name = "chk_Common1"
        Me.chk_Common1.Size = New System.Drawing.Size(16, 21)
        Me.chk_Common1.TabIndex = 0
        '
        'txt_Common_fax_bottom_1
        '
        Me.txt_Common_fax_bottom_1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt_Common_fax_bottom_1.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txt_Common_fax_bottom_1.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txt_Common_fax_bottom_1.LmitType = LimitTextBox.num_LmitType.NUMERIC
        Me.txt_Common_fax_bottom_1.Location = New System.Drawing.Point(122, 246)
        Me.txt_Common_fax_bottom_1.MaxLength = 4
        Me.txt_Common_fax_bottom_1.Name = "txt_Common_fax_bottom_1"
        Me.txt_Common_fax_bottom_1.Size = New System.Drawing.Size(35, 19)
        Me.txt_Common_fax_bottom_1.TabIndex = 175
        Me.txt_Common_fax_bottom_1.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txt_Common_fax_bottom_1.Visible = False
        '
        'txt_Common_name_kana_1
        '
        Me.txt_Common_name_kana_1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt_Common_name_kana_1.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txt_Common_name_kana_1.ImeMode = System.Windows.Forms.ImeMode.Katakana
        Me.txt_Common_name_kana_1.LmitType = LimitTextBox.num_LmitType.ZENKAKU_KANA
        Me.txt_Common_name_kana_1.Location = New System.Drawing.Point(20, 104)
        Me.txt_Common_name_kana_1.MaxLength = 40
        Me.txt_Common_name_kana_1.Name = "txt_Common_name_kana_1"
        Me.txt_Common_name_kana_1.Size = New System.Drawing.Size(176, 19)
        Me.txt_Common_name_kana_1.TabIndex = 21
        Me.txt_Common_name_kana_1.Visible = False
        '
        'txt_Common_fax_middle_1
        '
        Me.txt_Common_fax_middle_1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt_Common_fax_middle_1.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txt_Common_fax_middle_1.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txt_Common_fax_middle_1.LmitType = LimitTextBox.num_LmitType.NUMERIC
        Me.txt_Common_fax_middle_1.Location = New System.Drawing.Point(71, 246)
        Me.txt_Common_fax_middle_1.MaxLength = 4
        Me.txt_Common_fax_middle_1.Name = "txt_Common_fax_middle_1"
        Me.txt_Common_fax_middle_1.Size = New System.Drawing.Size(35, 19)
        Me.txt_Common_fax_middle_1.TabIndex = 174
        Me.txt_Common_fax_middle_1.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txt_Common_fax_middle_1.Visible = False
        '
        'txt_Common_zip_code_top_1
        '
        Me.txt_Common_zip_code_top_1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt_Common_zip_code_top_1.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txt_Common_zip_code_top_1.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txt_Common_zip_code_top_1.LmitType = LimitTextBox.num_LmitType.NUMERIC
        Me.txt_Common_zip_code_top_1.Location = New System.Drawing.Point(20, 126)
        Me.txt_Common_zip_code_top_1.MaxLength = 3
        Me.txt_Common_zip_code_top_1.Name = "txt_Common_zip_code_top_1"
        Me.txt_Common_zip_code_top_1.Size = New System.Drawing.Size(44, 19)
        Me.txt_Common_zip_code_top_1.TabIndex = 22
        Me.txt_Common_zip_code_top_1.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txt_Common_zip_code_top_1.Visible = False
        '
        'txt_Common_fax_top_1
        '
        Me.txt_Common_fax_top_1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt_Common_fax_top_1.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txt_Common_fax_top_1.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txt_Common_fax_top_1.LmitType = LimitTextBox.num_LmitType.NUMERIC
        Me.txt_Common_fax_top_1.Location = New System.Drawing.Point(20, 246)
        Me.txt_Common_fax_top_1.MaxLength = 5
        Me.txt_Common_fax_top_1.Name = "txt_Common_fax_top_1"
        Me.txt_Common_fax_top_1.Size = New System.Drawing.Size(35, 19)
        Me.txt_Common_fax_top_1.TabIndex = 173
        Me.txt_Common_fax_top_1.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txt_Common_fax_top_1.Visible = False
        '
        'txt_Common_zip_code_bottom_1
        '
        Me.txt_Common_zip_code_bottom_1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt_Common_zip_code_bottom_1.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txt_Common_zip_code_bottom_1.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txt_Common_zip_code_bottom_1.LmitType = LimitTextBox.num_LmitType.NUMERIC
        Me.txt_Common_zip_code_bottom_1.Location = New System.Drawing.Point(80, 126)
        Me.txt_Common_zip_code_bottom_1.MaxLength = 4
        Me.txt_Common_zip_code_bottom_1.Name = "txt_Common_zip_code_bottom_1"
        Me.txt_Common_zip_code_bottom_1.Size = New System.Drawing.Size(52, 19)
        Me.txt_Common_zip_code_bottom_1.TabIndex = 23
        Me.txt_Common_zip_code_bottom_1.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txt_Common_zip_code_bottom_1.Visible = False
        '
        'lbl_Common_fax_hihun2_1
        '
        Me.lbl_Common_fax_hihun2_1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_Common_fax_hihun2_1.Location = New System.Drawing.Point(106, 246)
        Me.lbl_Common_fax_hihun2_1.Name = "lbl_Common_fax_hihun2_1"
        Me.lbl_Common_fax_hihun2_1.Size = New System.Drawing.Size(16, 19)
        Me.lbl_Common_fax_hihun2_1.TabIndex = 177
        Me.lbl_Common_fax_hihun2_1.Text = "-"
        Me.lbl_Common_fax_hihun2_1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lbl_Common_fax_hihun2_1.Visible = False
        '
        'lbl_Common_zip_code_hihun_1
        '
        Me.lbl_Common_zip_code_hihun_1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_Common_zip_code_hihun_1.Location = New System.Drawing.Point(64, 126)
        Me.lbl_Common_zip_code_hihun_1.Name = "lbl_Common_zip_code_hihun_1"
        Me.lbl_Common_zip_code_hihun_1.Size = New System.Drawing.Size(16, 19)
        Me.lbl_Common_zip_code_hihun_1.TabIndex = 167
        Me.lbl_Common_zip_code_hihun_1.Text = "-"
        Me.lbl_Common_zip_code_hihun_1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lbl_Common_zip_code_hihun_1.Visible = False
        '
        'lbl_Common_fax_hihun1_1
        '
        Me.lbl_Common_fax_hihun1_1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_Common_fax_hihun1_1.Location = New System.Drawing.Point(55, 246)
        Me.lbl_Common_fax_hihun1_1.Name = "lbl_Common_fax_hihun1_1"
        Me.lbl_Common_fax_hihun1_1.Size = New System.Drawing.Size(16, 19)
        Me.lbl_Common_fax_hihun1_1.TabIndex = 176
        Me.lbl_Common_fax_hihun1_1.Text = "-"
        Me.lbl_Common_fax_hihun1_1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lbl_Common_fax_hihun1_1.Visible = False
        '
        'txt_Common_address1_1
        '
        Me.txt_Common_address1_1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt_Common_address1_1.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txt_Common_address1_1.Location = New System.Drawing.Point(20, 149)
        Me.txt_Common_address1_1.MaxLength = 300
        Me.txt_Common_address1_1.Name = "txt_Common_address1_1"
        Me.txt_Common_address1_1.Size = New System.Drawing.Size(176, 19)
        Me.txt_Common_address1_1.TabIndex = 24
        Me.txt_Common_address1_1.Visible = False
        '
        'txt_Common_mobile_bottom_1
        '
        Me.txt_Common_mobile_bottom_1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt_Common_mobile_bottom_1.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txt_Common_mobile_bottom_1.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txt_Common_mobile_bottom_1.LmitType = LimitTextBox.num_LmitType.NUMERIC
        Me.txt_Common_mobile_bottom_1.Location = New System.Drawing.Point(122, 222)
        Me.txt_Common_mobile_bottom_1.MaxLength = 4
        Me.txt_Common_mobile_bottom_1.Name = "txt_Common_mobile_bottom_1"
        Me.txt_Common_mobile_bottom_1.Size = New System.Drawing.Size(35, 19)
        Me.txt_Common_mobile_bottom_1.TabIndex = 170
        Me.txt_Common_mobile_bottom_1.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txt_Common_mobile_bottom_1.Visible = False
        '
        'txt_Common_address2_1
        '
        Me.txt_Common_address2_1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt_Common_address2_1.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txt_Common_address2_1.Location = New System.Drawing.Point(20, 172)
        Me.txt_Common_address2_1.MaxLength = 150
        Me.txt_Common_address2_1.Name = "txt_Common_address2_1"
        Me.txt_Common_address2_1.Size = New System.Drawing.Size(176, 19)
        Me.txt_Common_address2_1.TabIndex = 25
        Me.txt_Common_address2_1.Visible = False
        '
        'txt_Common_mobile_middle_1
        '
        Me.txt_Common_mobile_middle_1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt_Common_mobile_middle_1.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txt_Common_mobile_middle_1.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txt_Common_mobile_middle_1.LmitType = LimitTextBox.num_LmitType.NUMERIC
        Me.txt_Common_mobile_middle_1.Location = New System.Drawing.Point(71, 222)
        Me.txt_Common_mobile_middle_1.MaxLength = 4
        Me.txt_Common_mobile_middle_1.Name = "txt_Common_mobile_middle_1"
        Me.txt_Common_mobile_middle_1.Size = New System.Drawing.Size(35, 19)
        Me.txt_Common_mobile_middle_1.TabIndex = 169
        Me.txt_Common_mobile_middle_1.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txt_Common_mobile_middle_1.Visible = False
        '
        'txt_Common_phone_hihun1_1
        '
        Me.txt_Common_phone_hihun1_1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt_Common_phone_hihun1_1.Location = New System.Drawing.Point(55, 197)
        Me.txt_Common_phone_hihun1_1.Name = "txt_Common_phone_hihun1_1"
        Me.txt_Common_phone_hihun1_1.Size = New System.Drawing.Size(16, 19)
        Me.txt_Common_phone_hihun1_1.TabIndex = 165
        Me.txt_Common_phone_hihun1_1.Text = "-"
        Me.txt_Common_phone_hihun1_1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.txt_Common_phone_hihun1_1.Visible = False
        '
        'txt_Common_mobile_top_1
        '
        Me.txt_Common_mobile_top_1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt_Common_mobile_top_1.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txt_Common_mobile_top_1.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txt_Common_mobile_top_1.LmitType = LimitTextBox.num_LmitType.NUMERIC
        Me.txt_Common_mobile_top_1.Location = New System.Drawing.Point(20, 222)
        Me.txt_Common_mobile_top_1.MaxLength = 5
        Me.txt_Common_mobile_top_1.Name = "txt_Common_mobile_top_1"
        Me.txt_Common_mobile_top_1.Size = New System.Drawing.Size(35, 19)
        Me.txt_Common_mobile_top_1.TabIndex = 168
        Me.txt_Common_mobile_top_1.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txt_Common_mobile_top_1.Visible = False
        '
        'txt_Common_phone_hihun2_1
        '
        Me.txt_Common_phone_hihun2_1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt_Common_phone_hihun2_1.Location = New System.Drawing.Point(106, 197)
        Me.txt_Common_phone_hihun2_1.Name = "txt_Common_phone_hihun2_1"
        Me.txt_Common_phone_hihun2_1.Size = New System.Drawing.Size(16, 19)
        Me.txt_Common_phone_hihun2_1.TabIndex = 166
        Me.txt_Common_phone_hihun2_1.Text = "-"
        Me.txt_Common_phone_hihun2_1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.txt_Common_phone_hihun2_1.Visible = False
        '
        'lbl_Common_mobile_hihun2_1
        '
        Me.lbl_Common_mobile_hihun2_1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_Common_mobile_hihun2_1.Location = New System.Drawing.Point(106, 222)
        Me.lbl_Common_mobile_hihun2_1.Name = "lbl_Common_mobile_hihun2_1"
        Me.lbl_Common_mobile_hihun2_1.Size = New System.Drawing.Size(16, 19)
        Me.lbl_Common_mobile_hihun2_1.TabIndex = 172
        Me.lbl_Common_mobile_hihun2_1.Text = "-"
        Me.lbl_Common_mobile_hihun2_1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lbl_Common_mobile_hihun2_1.Visible = False
        '
        'txt_Common_phone_top_1
        '
        Me.txt_Common_phone_top_1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt_Common_phone_top_1.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txt_Common_phone_top_1.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txt_Common_phone_top_1.LmitType = LimitTextBox.num_LmitType.NUMERIC
        Me.txt_Common_phone_top_1.Location = New System.Drawing.Point(20, 197)
        Me.txt_Common_phone_top_1.MaxLength = 5
        Me.txt_Common_phone_top_1.Name = "txt_Common_phone_top_1"
        Me.txt_Common_phone_top_1.Size = New System.Drawing.Size(35, 19)
        Me.txt_Common_phone_top_1.TabIndex = 162
        Me.txt_Common_phone_top_1.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txt_Common_phone_top_1.Visible = False
        '
        'lbl_Common_mobile_hihun1_1
        '
        Me.lbl_Common_mobile_hihun1_1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_Common_mobile_hihun1_1.Location = New System.Drawing.Point(55, 222)
        Me.lbl_Common_mobile_hihun1_1.Name = "lbl_Common_mobile_hihun1_1"
        Me.lbl_Common_mobile_hihun1_1.Size = New System.Drawing.Size(16, 19)
        Me.lbl_Common_mobile_hihun1_1.TabIndex = 171
        Me.lbl_Common_mobile_hihun1_1.Text = "-"
        Me.lbl_Common_mobile_hihun1_1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lbl_Common_mobile_hihun1_1.Visible = False
        '
        'txt_Common_phone_middle_1
        '
        Me.txt_Common_phone_middle_1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt_Common_phone_middle_1.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txt_Common_phone_middle_1.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txt_Common_phone_middle_1.LmitType = LimitTextBox.num_LmitType.NUMERIC
        Me.txt_Common_phone_middle_1.Location = New System.Drawing.Point(71, 197)
        Me.txt_Common_phone_middle_1.MaxLength = 4
        Me.txt_Common_phone_middle_1.Name = "txt_Common_phone_middle_1"
        Me.txt_Common_phone_middle_1.Size = New System.Drawing.Size(35, 19)
        Me.txt_Common_phone_middle_1.TabIndex = 163
        Me.txt_Common_phone_middle_1.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txt_Common_phone_middle_1.Visible = False
        '
        'txt_Common_phone_bottom_1
        '
        Me.txt_Common_phone_bottom_1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt_Common_phone_bottom_1.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txt_Common_phone_bottom_1.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txt_Common_phone_bottom_1.LmitType = LimitTextBox.num_LmitType.NUMERIC
        Me.txt_Common_phone_bottom_1.Location = New System.Drawing.Point(122, 197)
        Me.txt_Common_phone_bottom_1.MaxLength = 4
        Me.txt_Common_phone_bottom_1.Name = "txt_Common_phone_bottom_1"
        Me.txt_Common_phone_bottom_1.Size = New System.Drawing.Size(35, 19)
        Me.txt_Common_phone_bottom_1.TabIndex = 164
        Me.txt_Common_phone_bottom_1.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txt_Common_phone_bottom_1.Visible = False
        '
        'grp_family
        '
        Me.grp_family.BackColor = System.Drawing.Color.FromArgb(CType(CType(130, Byte), Integer), CType(CType(195, Byte), Integer), CType(CType(240, Byte), Integer))
        Me.grp_family.Controls.Add(Me.txt_Family_name_kana_2)
        Me.grp_family.Controls.Add(Me.cmb_Family_living_2)
        Me.grp_family.Controls.Add(Me.cmb_Family_sex_2)
        Me.grp_family.Controls.Add(Me.txt_Family_name_2)
        Me.grp_family.Controls.Add(Me.lbl_Family_birthday_day_2)
        Me.grp_family.Controls.Add(Me.cmb_Family_generation_2)
        Me.grp_family.Controls.Add(Me.lbl_Family_birthday_month_2)
        Me.grp_family.Controls.Add(Me.cmb_Family_relation_2)
        Me.grp_family.Controls.Add(Me.lbl_Family_birthday_year_2)
        Me.grp_family.Controls.Add(Me.cmb_Family_birthday_year_2)
        Me.grp_family.Controls.Add(Me.cmb_Family_birthday_day_2)
        Me.grp_family.Controls.Add(Me.cmb_Family_birthday_month_2)
        Me.grp_family.Controls.Add(Me.txt_Family_name_kana_1)
        Me.grp_family.Controls.Add(Me.cmb_Family_living_1)
        Me.grp_family.Controls.Add(Me.cmb_Family_sex_1)
        Me.grp_family.Controls.Add(Me.txt_Family_name_1)
        Me.grp_family.Controls.Add(Me.lbl_Family_birthday_day_1)
        Me.grp_family.Controls.Add(Me.cmb_Family_generation_1)
        Me.grp_family.Controls.Add(Me.lbl_Family_birthday_month_1)
        Me.grp_family.Controls.Add(Me.cmb_Family_relation_1)
        Me.grp_family.Controls.Add(Me.lbl_Family_birthday_year_1)
        Me.grp_family.Controls.Add(Me.cmb_Family_birthday_year_1)
        Me.grp_family.Controls.Add(Me.cmb_Family_birthday_day_1)
        Me.grp_family.Controls.Add(Me.cmb_Family_birthday_month_1)
        Me.grp_family.Controls.Add(Me.cmb_Family_Condition2)
        Me.grp_family.Controls.Add(Me.cmb_Family2)
        Me.grp_family.Controls.Add(Me.cmb_Family_Condition1)
        Me.grp_family.Controls.Add(Me.cmb_Family1)
        Me.grp_family.Controls.Add(Me.chk_Family2)
        Me.grp_family.Controls.Add(Me.chk_Family1)
        Me.grp_family.Location = New System.Drawing.Point(16, 168)
        Me.grp_family.Name = "grp_family"
        Me.grp_family.Size = New System.Drawing.Size(396, 63)
        Me.grp_family.TabIndex = 10
        Me.grp_family.TabStop = False
        Me.grp_family.Text = "家族情報"
        '
        'txt_Family_name_kana_2
        '
        Me.txt_Family_name_kana_2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt_Family_name_kana_2.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txt_Family_name_kana_2.ImeMode = System.Windows.Forms.ImeMode.Katakana
        Me.txt_Family_name_kana_2.LmitType = LimitTextBox.num_LmitType.ZENKAKU_KANA
        Me.txt_Family_name_kana_2.Location = New System.Drawing.Point(255, 116)
        Me.txt_Family_name_kana_2.MaxLength = 40
        Me.txt_Family_name_kana_2.Name = "txt_Family_name_kana_2"
        Me.txt_Family_name_kana_2.Size = New System.Drawing.Size(177, 19)
        Me.txt_Family_name_kana_2.TabIndex = 244
        '
        'cmb_Family_living_2
        '
        Me.cmb_Family_living_2.BackColor = System.Drawing.SystemColors.Window
        Me.cmb_Family_living_2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmb_Family_living_2.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cmb_Family_living_2.Location = New System.Drawing.Point(255, 230)
        Me.cmb_Family_living_2.Name = "cmb_Family_living_2"
        Me.cmb_Family_living_2.Size = New System.Drawing.Size(84, 20)
        Me.cmb_Family_living_2.TabIndex = 251
        '
        'cmb_Family_sex_2
        '
        Me.cmb_Family_sex_2.BackColor = System.Drawing.SystemColors.Window
        Me.cmb_Family_sex_2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmb_Family_sex_2.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cmb_Family_sex_2.Location = New System.Drawing.Point(255, 206)
        Me.cmb_Family_sex_2.Name = "cmb_Family_sex_2"
        Me.cmb_Family_sex_2.Size = New System.Drawing.Size(84, 20)
        Me.cmb_Family_sex_2.TabIndex = 250
        '
        'txt_Family_name_2
        '
        Me.txt_Family_name_2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt_Family_name_2.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txt_Family_name_2.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.txt_Family_name_2.Location = New System.Drawing.Point(255, 94)
        Me.txt_Family_name_2.MaxLength = 40
        Me.txt_Family_name_2.Name = "txt_Family_name_2"
        Me.txt_Family_name_2.Size = New System.Drawing.Size(177, 19)
        Me.txt_Family_name_2.TabIndex = 243
        '
        'lbl_Family_birthday_day_2
        '
        Me.lbl_Family_birthday_day_2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_Family_birthday_day_2.Location = New System.Drawing.Point(417, 159)
        Me.lbl_Family_birthday_day_2.Name = "lbl_Family_birthday_day_2"
        Me.lbl_Family_birthday_day_2.Size = New System.Drawing.Size(16, 20)
        Me.lbl_Family_birthday_day_2.TabIndex = 254
        Me.lbl_Family_birthday_day_2.Text = "日"
        Me.lbl_Family_birthday_day_2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'cmb_Family_generation_2
        '
        Me.cmb_Family_generation_2.BackColor = System.Drawing.SystemColors.Window
    End Sub

#End Region

End Class
