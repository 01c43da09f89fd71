Partial Class frm_search_condition_backup
    Inherits System.Windows.Forms.Form

    '注意: 以下のプロシージャは Windows フォーム デザイナで必要です。
    'Windows フォーム デザイナを使用して変更できます。  
    'コード エディタを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart2()
        '
        'cmb_attribute1_3
        '
        Me.cmb_attribute1_3.Location = New System.Drawing.Point(423, 503)
        Me.cmb_attribute1_3.Name = "cmb_attribute1_3"
        Me.cmb_attribute1_3.Size = New System.Drawing.Size(75, 20)
        Me.cmb_attribute1_3.TabIndex = 277
        Me.cmb_attribute1_3.Visible = False
        '
        'cmb_attribute1_2
        '
        Me.cmb_attribute1_2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmb_attribute1_2.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cmb_attribute1_2.Items.AddRange(New Object() {"", "○"})
        Me.cmb_attribute1_2.Location = New System.Drawing.Point(208, 506)
        Me.cmb_attribute1_2.Name = "cmb_attribute1_2"
        Me.cmb_attribute1_2.Size = New System.Drawing.Size(75, 20)
        Me.cmb_attribute1_2.TabIndex = 276
        Me.cmb_attribute1_2.Visible = False
        '
        'cmb_attribute1_1
        '
        Me.cmb_attribute1_1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmb_attribute1_1.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cmb_attribute1_1.Items.AddRange(New Object() {"", "○"})
        Me.cmb_attribute1_1.Location = New System.Drawing.Point(19, 503)
        Me.cmb_attribute1_1.Name = "cmb_attribute1_1"
        Me.cmb_attribute1_1.Size = New System.Drawing.Size(75, 20)
        Me.cmb_attribute1_1.TabIndex = 275
        Me.cmb_attribute1_1.Visible = False
        '
        'txt_salesman_name_3
        '
        Me.txt_salesman_name_3.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txt_salesman_name_3.FormattingEnabled = True
        Me.txt_salesman_name_3.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.txt_salesman_name_3.Location = New System.Drawing.Point(422, 444)
        Me.txt_salesman_name_3.Name = "txt_salesman_name_3"
        Me.txt_salesman_name_3.Size = New System.Drawing.Size(177, 20)
        Me.txt_salesman_name_3.TabIndex = 274
        '
        'txt_salesman_name_2
        '
        Me.txt_salesman_name_2.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txt_salesman_name_2.FormattingEnabled = True
        Me.txt_salesman_name_2.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.txt_salesman_name_2.Location = New System.Drawing.Point(208, 440)
        Me.txt_salesman_name_2.Name = "txt_salesman_name_2"
        Me.txt_salesman_name_2.Size = New System.Drawing.Size(177, 20)
        Me.txt_salesman_name_2.TabIndex = 273
        '
        'txt_salesman_name_1
        '
        Me.txt_salesman_name_1.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txt_salesman_name_1.FormattingEnabled = True
        Me.txt_salesman_name_1.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.txt_salesman_name_1.Location = New System.Drawing.Point(19, 438)
        Me.txt_salesman_name_1.Name = "txt_salesman_name_1"
        Me.txt_salesman_name_1.Size = New System.Drawing.Size(177, 20)
        Me.txt_salesman_name_1.TabIndex = 272
        '
        'txt_order_money_3
        '
        Me.txt_order_money_3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt_order_money_3.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txt_order_money_3.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txt_order_money_3.LmitType = LimitTextBox.num_LmitType.DECIMAL_NUM
        Me.txt_order_money_3.Location = New System.Drawing.Point(422, 480)
        Me.txt_order_money_3.MaxLength = 8
        Me.txt_order_money_3.Name = "txt_order_money_3"
        Me.txt_order_money_3.Size = New System.Drawing.Size(176, 19)
        Me.txt_order_money_3.TabIndex = 271
        Me.txt_order_money_3.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txt_order_money_2
        '
        Me.txt_order_money_2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt_order_money_2.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txt_order_money_2.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txt_order_money_2.LmitType = LimitTextBox.num_LmitType.DECIMAL_NUM
        Me.txt_order_money_2.Location = New System.Drawing.Point(208, 480)
        Me.txt_order_money_2.MaxLength = 8
        Me.txt_order_money_2.Name = "txt_order_money_2"
        Me.txt_order_money_2.Size = New System.Drawing.Size(176, 19)
        Me.txt_order_money_2.TabIndex = 270
        Me.txt_order_money_2.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txt_order_money_1
        '
        Me.txt_order_money_1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt_order_money_1.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txt_order_money_1.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txt_order_money_1.LmitType = LimitTextBox.num_LmitType.DECIMAL_NUM
        Me.txt_order_money_1.Location = New System.Drawing.Point(19, 478)
        Me.txt_order_money_1.MaxLength = 8
        Me.txt_order_money_1.Name = "txt_order_money_1"
        Me.txt_order_money_1.Size = New System.Drawing.Size(176, 19)
        Me.txt_order_money_1.TabIndex = 269
        Me.txt_order_money_1.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txt_recognition_3
        '
        Me.txt_recognition_3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt_recognition_3.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txt_recognition_3.Location = New System.Drawing.Point(422, 461)
        Me.txt_recognition_3.MaxLength = 25
        Me.txt_recognition_3.Name = "txt_recognition_3"
        Me.txt_recognition_3.Size = New System.Drawing.Size(176, 19)
        Me.txt_recognition_3.TabIndex = 268
        '
        'txt_recognition_2
        '
        Me.txt_recognition_2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt_recognition_2.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txt_recognition_2.Location = New System.Drawing.Point(208, 459)
        Me.txt_recognition_2.MaxLength = 25
        Me.txt_recognition_2.Name = "txt_recognition_2"
        Me.txt_recognition_2.Size = New System.Drawing.Size(176, 19)
        Me.txt_recognition_2.TabIndex = 267
        '
        'txt_recognition_1
        '
        Me.txt_recognition_1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt_recognition_1.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txt_recognition_1.Location = New System.Drawing.Point(19, 459)
        Me.txt_recognition_1.MaxLength = 25
        Me.txt_recognition_1.Name = "txt_recognition_1"
        Me.txt_recognition_1.Size = New System.Drawing.Size(176, 19)
        Me.txt_recognition_1.TabIndex = 266
        '
        'cmb_attribute_3
        '
        Me.cmb_attribute_3.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmb_attribute_3.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cmb_attribute_3.Items.AddRange(New Object() {"", "○"})
        Me.cmb_attribute_3.Location = New System.Drawing.Point(423, 405)
        Me.cmb_attribute_3.Name = "cmb_attribute_3"
        Me.cmb_attribute_3.Size = New System.Drawing.Size(75, 20)
        Me.cmb_attribute_3.TabIndex = 262
        Me.cmb_attribute_3.Visible = False
        '
        'cmb_attribute_2
        '
        Me.cmb_attribute_2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmb_attribute_2.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cmb_attribute_2.Items.AddRange(New Object() {"", "○"})
        Me.cmb_attribute_2.Location = New System.Drawing.Point(208, 402)
        Me.cmb_attribute_2.Name = "cmb_attribute_2"
        Me.cmb_attribute_2.Size = New System.Drawing.Size(75, 20)
        Me.cmb_attribute_2.TabIndex = 261
        Me.cmb_attribute_2.Visible = False
        '
        'cmb_attribute_1
        '
        Me.cmb_attribute_1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmb_attribute_1.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cmb_attribute_1.Items.AddRange(New Object() {"", "○"})
        Me.cmb_attribute_1.Location = New System.Drawing.Point(19, 399)
        Me.cmb_attribute_1.Name = "cmb_attribute_1"
        Me.cmb_attribute_1.Size = New System.Drawing.Size(75, 20)
        Me.cmb_attribute_1.TabIndex = 260
        Me.cmb_attribute_1.Visible = False
        '
        'cmb_customer_rank_3
        '
        Me.cmb_customer_rank_3.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmb_customer_rank_3.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cmb_customer_rank_3.Location = New System.Drawing.Point(423, 378)
        Me.cmb_customer_rank_3.Name = "cmb_customer_rank_3"
        Me.cmb_customer_rank_3.Size = New System.Drawing.Size(75, 20)
        Me.cmb_customer_rank_3.TabIndex = 259
        Me.cmb_customer_rank_3.Visible = False
        '
        'cmb_customer_rank_2
        '
        Me.cmb_customer_rank_2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmb_customer_rank_2.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cmb_customer_rank_2.Location = New System.Drawing.Point(208, 376)
        Me.cmb_customer_rank_2.Name = "cmb_customer_rank_2"
        Me.cmb_customer_rank_2.Size = New System.Drawing.Size(75, 20)
        Me.cmb_customer_rank_2.TabIndex = 258
        Me.cmb_customer_rank_2.Visible = False
        '
        'cmb_customer_rank_1
        '
        Me.cmb_customer_rank_1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmb_customer_rank_1.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cmb_customer_rank_1.Location = New System.Drawing.Point(19, 373)
        Me.cmb_customer_rank_1.Name = "cmb_customer_rank_1"
        Me.cmb_customer_rank_1.Size = New System.Drawing.Size(75, 20)
        Me.cmb_customer_rank_1.TabIndex = 257
        Me.cmb_customer_rank_1.Visible = False
        '
        'lbl_day_3
        '
        Me.lbl_day_3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_day_3.Location = New System.Drawing.Point(582, 298)
        Me.lbl_day_3.Name = "lbl_day_3"
        Me.lbl_day_3.Size = New System.Drawing.Size(16, 20)
        Me.lbl_day_3.TabIndex = 256
        Me.lbl_day_3.Text = "日"
        Me.lbl_day_3.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lbl_day_3.Visible = False
        '
        'lbl_month_3
        '
        Me.lbl_month_3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_month_3.Location = New System.Drawing.Point(529, 298)
        Me.lbl_month_3.Name = "lbl_month_3"
        Me.lbl_month_3.Size = New System.Drawing.Size(16, 20)
        Me.lbl_month_3.TabIndex = 255
        Me.lbl_month_3.Text = "月"
        Me.lbl_month_3.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lbl_month_3.Visible = False
        '
        'lbl_year_3
        '
        Me.lbl_year_3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_year_3.Location = New System.Drawing.Point(474, 298)
        Me.lbl_year_3.Name = "lbl_year_3"
        Me.lbl_year_3.Size = New System.Drawing.Size(16, 20)
        Me.lbl_year_3.TabIndex = 254
        Me.lbl_year_3.Text = "年"
        Me.lbl_year_3.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lbl_year_3.Visible = False
        '
        'cmb_day_3
        '
        Me.cmb_day_3.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmb_day_3.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cmb_day_3.Items.AddRange(New Object() {"", "01", "02", "03", "04", "05", "06", "07", "08", "09", "10", "11", "12", "13", "14", "15", "16", "17", "18", "19", "20", "21", "22", "23", "24", "25", "26", "27", "28", "29", "30", "31"})
        Me.cmb_day_3.Location = New System.Drawing.Point(546, 298)
        Me.cmb_day_3.Name = "cmb_day_3"
        Me.cmb_day_3.Size = New System.Drawing.Size(35, 20)
        Me.cmb_day_3.TabIndex = 251
        Me.cmb_day_3.Visible = False
        '
        'cmb_month_3
        '
        Me.cmb_month_3.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmb_month_3.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cmb_month_3.Items.AddRange(New Object() {"", "01", "02", "03", "04", "05", "06", "07", "08", "09", "10", "11", "12"})
        Me.cmb_month_3.Location = New System.Drawing.Point(490, 298)
        Me.cmb_month_3.Name = "cmb_month_3"
        Me.cmb_month_3.Size = New System.Drawing.Size(38, 20)
        Me.cmb_month_3.TabIndex = 250
        Me.cmb_month_3.Visible = False
        '
        'cmb_year_3
        '
        Me.cmb_year_3.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmb_year_3.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cmb_year_3.Items.AddRange(New Object() {"1900", "1901", "1902", "1903", "1904", "1905", "1906", "1907", "1908", "1909", "1910", "1911", "1912", "1913", "1914", "1915", "1916", "1917", "1918", "1919", "1920", "1921", "1922", "1923", "1924", "1925", "1926", "1927", "1928", "1929", "1930", "1931", "1932", "1933", "1934", "1935", "1936", "1937", "1938", "1939", "1940", "1941", "1942", "1943", "1944", "1945", "1946", "1947", "1948", "1949", "1950", "1951", "1952", "1953", "1954", "1955", "1956", "1957", "1958", "1959", "1960", "1961", "1962", "1963", "1964", "1965", "1966", "1967", "1968", "1969", "1970", "1971", "1972", "1973", "1974", "1975", "1976", "1977", "1978", "1979", "1980", "1981", "1982", "1983", "1984", "1985", "1986", "1987", "1988", "1989", "1990", "1991", "1992", "1993", "1994", "1995", "1996", "1997", "1998", "1999", "2000", "2001", "2002", "2003", "2004", "2005", "2006", "2007"})
        Me.cmb_year_3.Location = New System.Drawing.Point(423, 298)
        Me.cmb_year_3.Name = "cmb_year_3"
        Me.cmb_year_3.Size = New System.Drawing.Size(51, 20)
        Me.cmb_year_3.TabIndex = 249
        Me.cmb_year_3.Visible = False
        '
        'cmb_sex_3
        '
        Me.cmb_sex_3.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmb_sex_3.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cmb_sex_3.Items.AddRange(New Object() {"男", "女"})
        Me.cmb_sex_3.Location = New System.Drawing.Point(423, 324)
        Me.cmb_sex_3.Name = "cmb_sex_3"
        Me.cmb_sex_3.Size = New System.Drawing.Size(75, 20)
        Me.cmb_sex_3.TabIndex = 252
        Me.cmb_sex_3.Visible = False
        '
        'cmb_kind_3
        '
        Me.cmb_kind_3.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmb_kind_3.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cmb_kind_3.Items.AddRange(New Object() {"法人", "個人", "すべて"})
        Me.cmb_kind_3.Location = New System.Drawing.Point(423, 350)
        Me.cmb_kind_3.Name = "cmb_kind_3"
        Me.cmb_kind_3.Size = New System.Drawing.Size(75, 20)
        Me.cmb_kind_3.TabIndex = 253
        Me.cmb_kind_3.Visible = False
        '
        'txt_Common_mail_bottom_3
        '
        Me.txt_Common_mail_bottom_3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt_Common_mail_bottom_3.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txt_Common_mail_bottom_3.ImeMode = System.Windows.Forms.ImeMode.Alpha
        Me.txt_Common_mail_bottom_3.LmitType = LimitTextBox.num_LmitType.MAIL
        Me.txt_Common_mail_bottom_3.Location = New System.Drawing.Point(500, 274)
        Me.txt_Common_mail_bottom_3.MaxLength = 50
        Me.txt_Common_mail_bottom_3.Name = "txt_Common_mail_bottom_3"
        Me.txt_Common_mail_bottom_3.Size = New System.Drawing.Size(99, 19)
        Me.txt_Common_mail_bottom_3.TabIndex = 247
        Me.txt_Common_mail_bottom_3.Visible = False
        '
        'txt_Common_mail_top_3
        '
        Me.txt_Common_mail_top_3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt_Common_mail_top_3.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txt_Common_mail_top_3.ImeMode = System.Windows.Forms.ImeMode.Alpha
        Me.txt_Common_mail_top_3.LmitType = LimitTextBox.num_LmitType.MAIL
        Me.txt_Common_mail_top_3.Location = New System.Drawing.Point(423, 274)
        Me.txt_Common_mail_top_3.MaxLength = 50
        Me.txt_Common_mail_top_3.Name = "txt_Common_mail_top_3"
        Me.txt_Common_mail_top_3.Size = New System.Drawing.Size(57, 19)
        Me.txt_Common_mail_top_3.TabIndex = 246
        Me.txt_Common_mail_top_3.Visible = False
        '
        'lbl_Common_at_3
        '
        Me.lbl_Common_at_3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_Common_at_3.Location = New System.Drawing.Point(480, 274)
        Me.lbl_Common_at_3.Name = "lbl_Common_at_3"
        Me.lbl_Common_at_3.Size = New System.Drawing.Size(20, 19)
        Me.lbl_Common_at_3.TabIndex = 248
        Me.lbl_Common_at_3.Text = "@"
        Me.lbl_Common_at_3.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lbl_Common_at_3.Visible = False
        '
        'txt_Common_name_3
        '
        Me.txt_Common_name_3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt_Common_name_3.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txt_Common_name_3.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.txt_Common_name_3.Location = New System.Drawing.Point(423, 86)
        Me.txt_Common_name_3.MaxLength = 40
        Me.txt_Common_name_3.Name = "txt_Common_name_3"
        Me.txt_Common_name_3.Size = New System.Drawing.Size(176, 19)
        Me.txt_Common_name_3.TabIndex = 224
        Me.txt_Common_name_3.Visible = False
        '
        'txt_Common_fax_bottom_3
        '
        Me.txt_Common_fax_bottom_3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt_Common_fax_bottom_3.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txt_Common_fax_bottom_3.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txt_Common_fax_bottom_3.LmitType = LimitTextBox.num_LmitType.NUMERIC
        Me.txt_Common_fax_bottom_3.Location = New System.Drawing.Point(525, 249)
        Me.txt_Common_fax_bottom_3.MaxLength = 4
        Me.txt_Common_fax_bottom_3.Name = "txt_Common_fax_bottom_3"
        Me.txt_Common_fax_bottom_3.Size = New System.Drawing.Size(35, 19)
        Me.txt_Common_fax_bottom_3.TabIndex = 243
        Me.txt_Common_fax_bottom_3.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txt_Common_fax_bottom_3.Visible = False
        '
        'txt_Common_name_kana_3
        '
        Me.txt_Common_name_kana_3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt_Common_name_kana_3.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txt_Common_name_kana_3.ImeMode = System.Windows.Forms.ImeMode.Katakana
        Me.txt_Common_name_kana_3.LmitType = LimitTextBox.num_LmitType.ZENKAKU_KANA
        Me.txt_Common_name_kana_3.Location = New System.Drawing.Point(423, 107)
        Me.txt_Common_name_kana_3.MaxLength = 40
        Me.txt_Common_name_kana_3.Name = "txt_Common_name_kana_3"
        Me.txt_Common_name_kana_3.Size = New System.Drawing.Size(176, 19)
        Me.txt_Common_name_kana_3.TabIndex = 225
        Me.txt_Common_name_kana_3.Visible = False
        '
        'txt_Common_fax_middle_3
        '
        Me.txt_Common_fax_middle_3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt_Common_fax_middle_3.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txt_Common_fax_middle_3.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txt_Common_fax_middle_3.LmitType = LimitTextBox.num_LmitType.NUMERIC
        Me.txt_Common_fax_middle_3.Location = New System.Drawing.Point(474, 249)
        Me.txt_Common_fax_middle_3.MaxLength = 4
        Me.txt_Common_fax_middle_3.Name = "txt_Common_fax_middle_3"
        Me.txt_Common_fax_middle_3.Size = New System.Drawing.Size(35, 19)
        Me.txt_Common_fax_middle_3.TabIndex = 242
        Me.txt_Common_fax_middle_3.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txt_Common_fax_middle_3.Visible = False
        '
        'txt_Common_zip_code_top_3
        '
        Me.txt_Common_zip_code_top_3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt_Common_zip_code_top_3.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txt_Common_zip_code_top_3.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txt_Common_zip_code_top_3.LmitType = LimitTextBox.num_LmitType.NUMERIC
        Me.txt_Common_zip_code_top_3.Location = New System.Drawing.Point(423, 129)
        Me.txt_Common_zip_code_top_3.MaxLength = 3
        Me.txt_Common_zip_code_top_3.Name = "txt_Common_zip_code_top_3"
        Me.txt_Common_zip_code_top_3.Size = New System.Drawing.Size(44, 19)
        Me.txt_Common_zip_code_top_3.TabIndex = 226
        Me.txt_Common_zip_code_top_3.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txt_Common_zip_code_top_3.Visible = False
        '
        'txt_Common_fax_top_3
        '
        Me.txt_Common_fax_top_3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt_Common_fax_top_3.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txt_Common_fax_top_3.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txt_Common_fax_top_3.LmitType = LimitTextBox.num_LmitType.NUMERIC
        Me.txt_Common_fax_top_3.Location = New System.Drawing.Point(423, 249)
        Me.txt_Common_fax_top_3.MaxLength = 5
        Me.txt_Common_fax_top_3.Name = "txt_Common_fax_top_3"
        Me.txt_Common_fax_top_3.Size = New System.Drawing.Size(35, 19)
        Me.txt_Common_fax_top_3.TabIndex = 241
        Me.txt_Common_fax_top_3.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txt_Common_fax_top_3.Visible = False
        '
        'txt_Common_zip_code_bottom_3
        '
        Me.txt_Common_zip_code_bottom_3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt_Common_zip_code_bottom_3.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txt_Common_zip_code_bottom_3.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txt_Common_zip_code_bottom_3.LmitType = LimitTextBox.num_LmitType.NUMERIC
        Me.txt_Common_zip_code_bottom_3.Location = New System.Drawing.Point(483, 129)
        Me.txt_Common_zip_code_bottom_3.MaxLength = 4
        Me.txt_Common_zip_code_bottom_3.Name = "txt_Common_zip_code_bottom_3"
        Me.txt_Common_zip_code_bottom_3.Size = New System.Drawing.Size(52, 19)
        Me.txt_Common_zip_code_bottom_3.TabIndex = 227
        Me.txt_Common_zip_code_bottom_3.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txt_Common_zip_code_bottom_3.Visible = False
        '
        'lbl_Common_fax_hihun2_3
        '
        Me.lbl_Common_fax_hihun2_3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_Common_fax_hihun2_3.Location = New System.Drawing.Point(509, 249)
        Me.lbl_Common_fax_hihun2_3.Name = "lbl_Common_fax_hihun2_3"
        Me.lbl_Common_fax_hihun2_3.Size = New System.Drawing.Size(16, 19)
        Me.lbl_Common_fax_hihun2_3.TabIndex = 245
        Me.lbl_Common_fax_hihun2_3.Text = "-"
        Me.lbl_Common_fax_hihun2_3.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lbl_Common_fax_hihun2_3.Visible = False
        '
        'lbl_Common_zip_code_hihun_3
        '
        Me.lbl_Common_zip_code_hihun_3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_Common_zip_code_hihun_3.Location = New System.Drawing.Point(467, 129)
        Me.lbl_Common_zip_code_hihun_3.Name = "lbl_Common_zip_code_hihun_3"
        Me.lbl_Common_zip_code_hihun_3.Size = New System.Drawing.Size(16, 19)
        Me.lbl_Common_zip_code_hihun_3.TabIndex = 235
        Me.lbl_Common_zip_code_hihun_3.Text = "-"
        Me.lbl_Common_zip_code_hihun_3.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lbl_Common_zip_code_hihun_3.Visible = False
        '
        'lbl_Common_fax_hihun1_3
        '
        Me.lbl_Common_fax_hihun1_3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_Common_fax_hihun1_3.Location = New System.Drawing.Point(458, 249)
        Me.lbl_Common_fax_hihun1_3.Name = "lbl_Common_fax_hihun1_3"
        Me.lbl_Common_fax_hihun1_3.Size = New System.Drawing.Size(16, 19)
        Me.lbl_Common_fax_hihun1_3.TabIndex = 244
        Me.lbl_Common_fax_hihun1_3.Text = "-"
        Me.lbl_Common_fax_hihun1_3.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lbl_Common_fax_hihun1_3.Visible = False
        '
        'txt_Common_address1_3
        '
        Me.txt_Common_address1_3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt_Common_address1_3.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txt_Common_address1_3.Location = New System.Drawing.Point(423, 152)
        Me.txt_Common_address1_3.MaxLength = 300
        Me.txt_Common_address1_3.Name = "txt_Common_address1_3"
        Me.txt_Common_address1_3.Size = New System.Drawing.Size(176, 19)
        Me.txt_Common_address1_3.TabIndex = 228
        Me.txt_Common_address1_3.Visible = False
        '
        'txt_Common_mobile_bottom_3
        '
        Me.txt_Common_mobile_bottom_3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt_Common_mobile_bottom_3.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txt_Common_mobile_bottom_3.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txt_Common_mobile_bottom_3.LmitType = LimitTextBox.num_LmitType.NUMERIC
        Me.txt_Common_mobile_bottom_3.Location = New System.Drawing.Point(525, 225)
        Me.txt_Common_mobile_bottom_3.MaxLength = 4
        Me.txt_Common_mobile_bottom_3.Name = "txt_Common_mobile_bottom_3"
        Me.txt_Common_mobile_bottom_3.Size = New System.Drawing.Size(35, 19)
        Me.txt_Common_mobile_bottom_3.TabIndex = 238
        Me.txt_Common_mobile_bottom_3.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txt_Common_mobile_bottom_3.Visible = False
        '
        'txt_Common_address2_3
        '
        Me.txt_Common_address2_3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt_Common_address2_3.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txt_Common_address2_3.Location = New System.Drawing.Point(423, 175)
        Me.txt_Common_address2_3.MaxLength = 150
        Me.txt_Common_address2_3.Name = "txt_Common_address2_3"
        Me.txt_Common_address2_3.Size = New System.Drawing.Size(176, 19)
        Me.txt_Common_address2_3.TabIndex = 229
        Me.txt_Common_address2_3.Visible = False
        '
        'txt_Common_mobile_middle_3
        '
        Me.txt_Common_mobile_middle_3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt_Common_mobile_middle_3.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txt_Common_mobile_middle_3.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txt_Common_mobile_middle_3.LmitType = LimitTextBox.num_LmitType.NUMERIC
        Me.txt_Common_mobile_middle_3.Location = New System.Drawing.Point(474, 225)
        Me.txt_Common_mobile_middle_3.MaxLength = 4
        Me.txt_Common_mobile_middle_3.Name = "txt_Common_mobile_middle_3"
        Me.txt_Common_mobile_middle_3.Size = New System.Drawing.Size(35, 19)
        Me.txt_Common_mobile_middle_3.TabIndex = 237
        Me.txt_Common_mobile_middle_3.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txt_Common_mobile_middle_3.Visible = False
        '
        'txt_Common_phone_hihun1_3
        '
        Me.txt_Common_phone_hihun1_3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt_Common_phone_hihun1_3.Location = New System.Drawing.Point(458, 200)
        Me.txt_Common_phone_hihun1_3.Name = "txt_Common_phone_hihun1_3"
        Me.txt_Common_phone_hihun1_3.Size = New System.Drawing.Size(16, 19)
        Me.txt_Common_phone_hihun1_3.TabIndex = 233
        Me.txt_Common_phone_hihun1_3.Text = "-"
        Me.txt_Common_phone_hihun1_3.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.txt_Common_phone_hihun1_3.Visible = False
        '
        'txt_Common_mobile_top_3
        '
        Me.txt_Common_mobile_top_3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt_Common_mobile_top_3.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txt_Common_mobile_top_3.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txt_Common_mobile_top_3.LmitType = LimitTextBox.num_LmitType.NUMERIC
        Me.txt_Common_mobile_top_3.Location = New System.Drawing.Point(423, 225)
        Me.txt_Common_mobile_top_3.MaxLength = 5
        Me.txt_Common_mobile_top_3.Name = "txt_Common_mobile_top_3"
        Me.txt_Common_mobile_top_3.Size = New System.Drawing.Size(35, 19)
        Me.txt_Common_mobile_top_3.TabIndex = 236
        Me.txt_Common_mobile_top_3.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txt_Common_mobile_top_3.Visible = False
        '
        'txt_Common_phone_hihun2_3
        '
        Me.txt_Common_phone_hihun2_3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt_Common_phone_hihun2_3.Location = New System.Drawing.Point(509, 200)
        Me.txt_Common_phone_hihun2_3.Name = "txt_Common_phone_hihun2_3"
        Me.txt_Common_phone_hihun2_3.Size = New System.Drawing.Size(16, 19)
        Me.txt_Common_phone_hihun2_3.TabIndex = 234
        Me.txt_Common_phone_hihun2_3.Text = "-"
        Me.txt_Common_phone_hihun2_3.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.txt_Common_phone_hihun2_3.Visible = False
        '
        'lbl_Common_mobile_hihun2_3
        '
        Me.lbl_Common_mobile_hihun2_3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_Common_mobile_hihun2_3.Location = New System.Drawing.Point(509, 225)
        Me.lbl_Common_mobile_hihun2_3.Name = "lbl_Common_mobile_hihun2_3"
        Me.lbl_Common_mobile_hihun2_3.Size = New System.Drawing.Size(16, 19)
        Me.lbl_Common_mobile_hihun2_3.TabIndex = 240
        Me.lbl_Common_mobile_hihun2_3.Text = "-"
        Me.lbl_Common_mobile_hihun2_3.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lbl_Common_mobile_hihun2_3.Visible = False
        '
        'txt_Common_phone_top_3
        '
        Me.txt_Common_phone_top_3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt_Common_phone_top_3.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txt_Common_phone_top_3.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txt_Common_phone_top_3.LmitType = LimitTextBox.num_LmitType.NUMERIC
        Me.txt_Common_phone_top_3.Location = New System.Drawing.Point(423, 200)
        Me.txt_Common_phone_top_3.MaxLength = 5
        Me.txt_Common_phone_top_3.Name = "txt_Common_phone_top_3"
        Me.txt_Common_phone_top_3.Size = New System.Drawing.Size(35, 19)
        Me.txt_Common_phone_top_3.TabIndex = 230
        Me.txt_Common_phone_top_3.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txt_Common_phone_top_3.Visible = False
        '
        'lbl_Common_mobile_hihun1_3
        '
        Me.lbl_Common_mobile_hihun1_3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_Common_mobile_hihun1_3.Location = New System.Drawing.Point(458, 225)
        Me.lbl_Common_mobile_hihun1_3.Name = "lbl_Common_mobile_hihun1_3"
        Me.lbl_Common_mobile_hihun1_3.Size = New System.Drawing.Size(16, 19)
        Me.lbl_Common_mobile_hihun1_3.TabIndex = 239
        Me.lbl_Common_mobile_hihun1_3.Text = "-"
        Me.lbl_Common_mobile_hihun1_3.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lbl_Common_mobile_hihun1_3.Visible = False
        '
        'txt_Common_phone_middle_3
        '
        Me.txt_Common_phone_middle_3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt_Common_phone_middle_3.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txt_Common_phone_middle_3.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txt_Common_phone_middle_3.LmitType = LimitTextBox.num_LmitType.NUMERIC
        Me.txt_Common_phone_middle_3.Location = New System.Drawing.Point(474, 200)
        Me.txt_Common_phone_middle_3.MaxLength = 4
        Me.txt_Common_phone_middle_3.Name = "txt_Common_phone_middle_3"
        Me.txt_Common_phone_middle_3.Size = New System.Drawing.Size(35, 19)
        Me.txt_Common_phone_middle_3.TabIndex = 231
        Me.txt_Common_phone_middle_3.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txt_Common_phone_middle_3.Visible = False
        '
        'txt_Common_phone_bottom_3
        '
        Me.txt_Common_phone_bottom_3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt_Common_phone_bottom_3.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txt_Common_phone_bottom_3.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txt_Common_phone_bottom_3.LmitType = LimitTextBox.num_LmitType.NUMERIC
        Me.txt_Common_phone_bottom_3.Location = New System.Drawing.Point(525, 200)
        Me.txt_Common_phone_bottom_3.MaxLength = 4
        Me.txt_Common_phone_bottom_3.Name = "txt_Common_phone_bottom_3"
        Me.txt_Common_phone_bottom_3.Size = New System.Drawing.Size(35, 19)
        Me.txt_Common_phone_bottom_3.TabIndex = 232
        Me.txt_Common_phone_bottom_3.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txt_Common_phone_bottom_3.Visible = False
        '
        'lbl_day_2
        '
        Me.lbl_day_2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_day_2.Location = New System.Drawing.Point(368, 300)
        Me.lbl_day_2.Name = "lbl_day_2"
        Me.lbl_day_2.Size = New System.Drawing.Size(16, 20)
        Me.lbl_day_2.TabIndex = 223
        Me.lbl_day_2.Text = "日"
        Me.lbl_day_2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lbl_day_2.Visible = False
        '
        'lbl_month_2
        '
        Me.lbl_month_2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_month_2.Location = New System.Drawing.Point(315, 300)
        Me.lbl_month_2.Name = "lbl_month_2"
        Me.lbl_month_2.Size = New System.Drawing.Size(16, 20)
        Me.lbl_month_2.TabIndex = 222
        Me.lbl_month_2.Text = "月"
        Me.lbl_month_2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lbl_month_2.Visible = False
        '
        'lbl_year_2
        '
        Me.lbl_year_2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_year_2.Location = New System.Drawing.Point(260, 300)
        Me.lbl_year_2.Name = "lbl_year_2"
        Me.lbl_year_2.Size = New System.Drawing.Size(16, 20)
        Me.lbl_year_2.TabIndex = 221
        Me.lbl_year_2.Text = "年"
        Me.lbl_year_2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lbl_year_2.Visible = False
        '
        'cmb_day_2
        '
        Me.cmb_day_2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmb_day_2.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cmb_day_2.Items.AddRange(New Object() {"", "01", "02", "03", "04", "05", "06", "07", "08", "09", "10", "11", "12", "13", "14", "15", "16", "17", "18", "19", "20", "21", "22", "23", "24", "25", "26", "27", "28", "29", "30", "31"})
        Me.cmb_day_2.Location = New System.Drawing.Point(332, 300)
        Me.cmb_day_2.Name = "cmb_day_2"
        Me.cmb_day_2.Size = New System.Drawing.Size(35, 20)
        Me.cmb_day_2.TabIndex = 218
        Me.cmb_day_2.Visible = False
        '
        'cmb_month_2
        '
        Me.cmb_month_2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmb_month_2.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cmb_month_2.Items.AddRange(New Object() {"", "01", "02", "03", "04", "05", "06", "07", "08", "09", "10", "11", "12"})
        Me.cmb_month_2.Location = New System.Drawing.Point(276, 300)
        Me.cmb_month_2.Name = "cmb_month_2"
        Me.cmb_month_2.Size = New System.Drawing.Size(38, 20)
        Me.cmb_month_2.TabIndex = 217
        Me.cmb_month_2.Visible = False
        '
        'cmb_year_2
        '
        Me.cmb_year_2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmb_year_2.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cmb_year_2.Items.AddRange(New Object() {"1900", "1901", "1902", "1903", "1904", "1905", "1906", "1907", "1908", "1909", "1910", "1911", "1912", "1913", "1914", "1915", "1916", "1917", "1918", "1919", "1920", "1921", "1922", "1923", "1924", "1925", "1926", "1927", "1928", "1929", "1930", "1931", "1932", "1933", "1934", "1935", "1936", "1937", "1938", "1939", "1940", "1941", "1942", "1943", "1944", "1945", "1946", "1947", "1948", "1949", "1950", "1951", "1952", "1953", "1954", "1955", "1956", "1957", "1958", "1959", "1960", "1961", "1962", "1963", "1964", "1965", "1966", "1967", "1968", "1969", "1970", "1971", "1972", "1973", "1974", "1975", "1976", "1977", "1978", "1979", "1980", "1981", "1982", "1983", "1984", "1985", "1986", "1987", "1988", "1989", "1990", "1991", "1992", "1993", "1994", "1995", "1996", "1997", "1998", "1999", "2000", "2001", "2002", "2003", "2004", "2005", "2006", "2007"})
        Me.cmb_year_2.Location = New System.Drawing.Point(209, 300)
        Me.cmb_year_2.Name = "cmb_year_2"
        Me.cmb_year_2.Size = New System.Drawing.Size(51, 20)
        Me.cmb_year_2.TabIndex = 216
        Me.cmb_year_2.Visible = False
        '
        'cmb_sex_2
        '
        Me.cmb_sex_2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmb_sex_2.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cmb_sex_2.Items.AddRange(New Object() {"男", "女"})
        Me.cmb_sex_2.Location = New System.Drawing.Point(209, 326)
        Me.cmb_sex_2.Name = "cmb_sex_2"
        Me.cmb_sex_2.Size = New System.Drawing.Size(75, 20)
        Me.cmb_sex_2.TabIndex = 219
        Me.cmb_sex_2.Visible = False
        '
        'cmb_kind_2
        '
        Me.cmb_kind_2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmb_kind_2.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cmb_kind_2.Items.AddRange(New Object() {"法人", "個人", "すべて"})
        Me.cmb_kind_2.Location = New System.Drawing.Point(209, 352)
        Me.cmb_kind_2.Name = "cmb_kind_2"
        Me.cmb_kind_2.Size = New System.Drawing.Size(75, 20)
        Me.cmb_kind_2.TabIndex = 220
        Me.cmb_kind_2.Visible = False
        '
        'txt_Common_mail_bottom_2
        '
        Me.txt_Common_mail_bottom_2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt_Common_mail_bottom_2.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txt_Common_mail_bottom_2.ImeMode = System.Windows.Forms.ImeMode.Alpha
        Me.txt_Common_mail_bottom_2.LmitType = LimitTextBox.num_LmitType.MAIL
        Me.txt_Common_mail_bottom_2.Location = New System.Drawing.Point(286, 276)
        Me.txt_Common_mail_bottom_2.MaxLength = 50
        Me.txt_Common_mail_bottom_2.Name = "txt_Common_mail_bottom_2"
        Me.txt_Common_mail_bottom_2.Size = New System.Drawing.Size(99, 19)
        Me.txt_Common_mail_bottom_2.TabIndex = 214
        Me.txt_Common_mail_bottom_2.Visible = False
        '
        'txt_Common_mail_top_2
        '
        Me.txt_Common_mail_top_2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt_Common_mail_top_2.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txt_Common_mail_top_2.ImeMode = System.Windows.Forms.ImeMode.Alpha
        Me.txt_Common_mail_top_2.LmitType = LimitTextBox.num_LmitType.MAIL
        Me.txt_Common_mail_top_2.Location = New System.Drawing.Point(209, 276)
        Me.txt_Common_mail_top_2.MaxLength = 50
        Me.txt_Common_mail_top_2.Name = "txt_Common_mail_top_2"
        Me.txt_Common_mail_top_2.Size = New System.Drawing.Size(57, 19)
        Me.txt_Common_mail_top_2.TabIndex = 213
        Me.txt_Common_mail_top_2.Visible = False
        '
        'lbl_Common_at_2
        '
        Me.lbl_Common_at_2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_Common_at_2.Location = New System.Drawing.Point(266, 276)
        Me.lbl_Common_at_2.Name = "lbl_Common_at_2"
        Me.lbl_Common_at_2.Size = New System.Drawing.Size(20, 19)
        Me.lbl_Common_at_2.TabIndex = 215
        Me.lbl_Common_at_2.Text = "@"
        Me.lbl_Common_at_2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lbl_Common_at_2.Visible = False
        '
        'txt_Common_name_2
        '
        Me.txt_Common_name_2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt_Common_name_2.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txt_Common_name_2.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.txt_Common_name_2.Location = New System.Drawing.Point(209, 84)
        Me.txt_Common_name_2.MaxLength = 40
        Me.txt_Common_name_2.Name = "txt_Common_name_2"
        Me.txt_Common_name_2.Size = New System.Drawing.Size(176, 19)
        Me.txt_Common_name_2.TabIndex = 191
        Me.txt_Common_name_2.Visible = False
        '
        'txt_Common_fax_bottom_2
        '
        Me.txt_Common_fax_bottom_2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt_Common_fax_bottom_2.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txt_Common_fax_bottom_2.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txt_Common_fax_bottom_2.LmitType = LimitTextBox.num_LmitType.NUMERIC
        Me.txt_Common_fax_bottom_2.Location = New System.Drawing.Point(311, 251)
        Me.txt_Common_fax_bottom_2.MaxLength = 4
        Me.txt_Common_fax_bottom_2.Name = "txt_Common_fax_bottom_2"
        Me.txt_Common_fax_bottom_2.Size = New System.Drawing.Size(35, 19)
        Me.txt_Common_fax_bottom_2.TabIndex = 210
        Me.txt_Common_fax_bottom_2.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txt_Common_fax_bottom_2.Visible = False
        '
        'txt_Common_name_kana_2
        '
        Me.txt_Common_name_kana_2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt_Common_name_kana_2.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txt_Common_name_kana_2.ImeMode = System.Windows.Forms.ImeMode.Katakana
        Me.txt_Common_name_kana_2.LmitType = LimitTextBox.num_LmitType.ZENKAKU_KANA
        Me.txt_Common_name_kana_2.Location = New System.Drawing.Point(209, 109)
        Me.txt_Common_name_kana_2.MaxLength = 40
        Me.txt_Common_name_kana_2.Name = "txt_Common_name_kana_2"
        Me.txt_Common_name_kana_2.Size = New System.Drawing.Size(176, 19)
        Me.txt_Common_name_kana_2.TabIndex = 192
        Me.txt_Common_name_kana_2.Visible = False
        '
        'txt_Common_fax_middle_2
        '
        Me.txt_Common_fax_middle_2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt_Common_fax_middle_2.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txt_Common_fax_middle_2.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txt_Common_fax_middle_2.LmitType = LimitTextBox.num_LmitType.NUMERIC
        Me.txt_Common_fax_middle_2.Location = New System.Drawing.Point(260, 251)
        Me.txt_Common_fax_middle_2.MaxLength = 4
        Me.txt_Common_fax_middle_2.Name = "txt_Common_fax_middle_2"
        Me.txt_Common_fax_middle_2.Size = New System.Drawing.Size(35, 19)
        Me.txt_Common_fax_middle_2.TabIndex = 209
        Me.txt_Common_fax_middle_2.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txt_Common_fax_middle_2.Visible = False
        '
        'txt_Common_zip_code_top_2
        '
        Me.txt_Common_zip_code_top_2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt_Common_zip_code_top_2.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txt_Common_zip_code_top_2.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txt_Common_zip_code_top_2.LmitType = LimitTextBox.num_LmitType.NUMERIC
    End Sub
End Class
