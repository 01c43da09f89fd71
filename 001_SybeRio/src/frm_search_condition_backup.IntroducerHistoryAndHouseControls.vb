Partial Public Class frm_search_condition_backup
    Inherits System.Windows.Forms.Form

#Region " Designer で生成されたコード "

    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponentPart5()
        '
        'txt_intr_address2_1
        '
        Me.txt_intr_address2_1.Location = New System.Drawing.Point(11, 188)
        Me.txt_intr_address2_1.MaxLength = 150
        Me.txt_intr_address2_1.Name = "txt_intr_address2_1"
        Me.txt_intr_address2_1.Size = New System.Drawing.Size(177, 19)
        Me.txt_intr_address2_1.TabIndex = 139
        '
        'txt_intr_address1_1
        '
        Me.txt_intr_address1_1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt_intr_address1_1.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txt_intr_address1_1.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.txt_intr_address1_1.Location = New System.Drawing.Point(11, 165)
        Me.txt_intr_address1_1.MaxLength = 300
        Me.txt_intr_address1_1.Name = "txt_intr_address1_1"
        Me.txt_intr_address1_1.Size = New System.Drawing.Size(177, 19)
        Me.txt_intr_address1_1.TabIndex = 138
        '
        'txt_intr_name_kana_1
        '
        Me.txt_intr_name_kana_1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt_intr_name_kana_1.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txt_intr_name_kana_1.ImeMode = System.Windows.Forms.ImeMode.Katakana
        Me.txt_intr_name_kana_1.LmitType = LimitTextBox.num_LmitType.ZENKAKU_KANA
        Me.txt_intr_name_kana_1.Location = New System.Drawing.Point(11, 119)
        Me.txt_intr_name_kana_1.MaxLength = 40
        Me.txt_intr_name_kana_1.Name = "txt_intr_name_kana_1"
        Me.txt_intr_name_kana_1.Size = New System.Drawing.Size(177, 19)
        Me.txt_intr_name_kana_1.TabIndex = 135
        '
        'txt_intr_name_1
        '
        Me.txt_intr_name_1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt_intr_name_1.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txt_intr_name_1.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.txt_intr_name_1.Location = New System.Drawing.Point(11, 97)
        Me.txt_intr_name_1.MaxLength = 40
        Me.txt_intr_name_1.Name = "txt_intr_name_1"
        Me.txt_intr_name_1.Size = New System.Drawing.Size(177, 19)
        Me.txt_intr_name_1.TabIndex = 134
        '
        'txt_intr_zip_bottom_1
        '
        Me.txt_intr_zip_bottom_1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt_intr_zip_bottom_1.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txt_intr_zip_bottom_1.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txt_intr_zip_bottom_1.LmitType = LimitTextBox.num_LmitType.NUMERIC
        Me.txt_intr_zip_bottom_1.Location = New System.Drawing.Point(77, 142)
        Me.txt_intr_zip_bottom_1.MaxLength = 4
        Me.txt_intr_zip_bottom_1.Name = "txt_intr_zip_bottom_1"
        Me.txt_intr_zip_bottom_1.Size = New System.Drawing.Size(65, 19)
        Me.txt_intr_zip_bottom_1.TabIndex = 137
        Me.txt_intr_zip_bottom_1.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txt_intr_zip_top_1
        '
        Me.txt_intr_zip_top_1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt_intr_zip_top_1.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txt_intr_zip_top_1.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txt_intr_zip_top_1.LmitType = LimitTextBox.num_LmitType.NUMERIC
        Me.txt_intr_zip_top_1.Location = New System.Drawing.Point(11, 142)
        Me.txt_intr_zip_top_1.MaxLength = 3
        Me.txt_intr_zip_top_1.Name = "txt_intr_zip_top_1"
        Me.txt_intr_zip_top_1.Size = New System.Drawing.Size(48, 19)
        Me.txt_intr_zip_top_1.TabIndex = 136
        Me.txt_intr_zip_top_1.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'lbl_intr_mobile_hihun2_1
        '
        Me.lbl_intr_mobile_hihun2_1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_intr_mobile_hihun2_1.Location = New System.Drawing.Point(114, 235)
        Me.lbl_intr_mobile_hihun2_1.Name = "lbl_intr_mobile_hihun2_1"
        Me.lbl_intr_mobile_hihun2_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbl_intr_mobile_hihun2_1.Size = New System.Drawing.Size(19, 19)
        Me.lbl_intr_mobile_hihun2_1.TabIndex = 155
        Me.lbl_intr_mobile_hihun2_1.Text = "-"
        Me.lbl_intr_mobile_hihun2_1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_intr_fax_hihun2_1
        '
        Me.lbl_intr_fax_hihun2_1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_intr_fax_hihun2_1.Location = New System.Drawing.Point(114, 257)
        Me.lbl_intr_fax_hihun2_1.Name = "lbl_intr_fax_hihun2_1"
        Me.lbl_intr_fax_hihun2_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbl_intr_fax_hihun2_1.Size = New System.Drawing.Size(19, 19)
        Me.lbl_intr_fax_hihun2_1.TabIndex = 154
        Me.lbl_intr_fax_hihun2_1.Text = "-"
        Me.lbl_intr_fax_hihun2_1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_intr_zip_hihun_1
        '
        Me.lbl_intr_zip_hihun_1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_intr_zip_hihun_1.Location = New System.Drawing.Point(59, 142)
        Me.lbl_intr_zip_hihun_1.Name = "lbl_intr_zip_hihun_1"
        Me.lbl_intr_zip_hihun_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbl_intr_zip_hihun_1.Size = New System.Drawing.Size(18, 19)
        Me.lbl_intr_zip_hihun_1.TabIndex = 153
        Me.lbl_intr_zip_hihun_1.Text = "-"
        Me.lbl_intr_zip_hihun_1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_intr_mobile_hihun1_1
        '
        Me.lbl_intr_mobile_hihun1_1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_intr_mobile_hihun1_1.Location = New System.Drawing.Point(53, 235)
        Me.lbl_intr_mobile_hihun1_1.Name = "lbl_intr_mobile_hihun1_1"
        Me.lbl_intr_mobile_hihun1_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbl_intr_mobile_hihun1_1.Size = New System.Drawing.Size(19, 19)
        Me.lbl_intr_mobile_hihun1_1.TabIndex = 152
        Me.lbl_intr_mobile_hihun1_1.Text = "-"
        Me.lbl_intr_mobile_hihun1_1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_intr_fax_hihun1_1
        '
        Me.lbl_intr_fax_hihun1_1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_intr_fax_hihun1_1.Location = New System.Drawing.Point(53, 257)
        Me.lbl_intr_fax_hihun1_1.Name = "lbl_intr_fax_hihun1_1"
        Me.lbl_intr_fax_hihun1_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbl_intr_fax_hihun1_1.Size = New System.Drawing.Size(19, 19)
        Me.lbl_intr_fax_hihun1_1.TabIndex = 151
        Me.lbl_intr_fax_hihun1_1.Text = "-"
        Me.lbl_intr_fax_hihun1_1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_intr_phone_hihun2_1
        '
        Me.lbl_intr_phone_hihun2_1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_intr_phone_hihun2_1.Location = New System.Drawing.Point(114, 210)
        Me.lbl_intr_phone_hihun2_1.Name = "lbl_intr_phone_hihun2_1"
        Me.lbl_intr_phone_hihun2_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbl_intr_phone_hihun2_1.Size = New System.Drawing.Size(19, 19)
        Me.lbl_intr_phone_hihun2_1.TabIndex = 150
        Me.lbl_intr_phone_hihun2_1.Text = "-"
        Me.lbl_intr_phone_hihun2_1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_intr_phone_hihun1_1
        '
        Me.lbl_intr_phone_hihun1_1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_intr_phone_hihun1_1.Location = New System.Drawing.Point(53, 210)
        Me.lbl_intr_phone_hihun1_1.Name = "lbl_intr_phone_hihun1_1"
        Me.lbl_intr_phone_hihun1_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbl_intr_phone_hihun1_1.Size = New System.Drawing.Size(19, 19)
        Me.lbl_intr_phone_hihun1_1.TabIndex = 149
        Me.lbl_intr_phone_hihun1_1.Text = "-"
        Me.lbl_intr_phone_hihun1_1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'chk_introducer2
        '
        Me.chk_introducer2.Location = New System.Drawing.Point(4, 38)
        Me.chk_introducer2.Name = "chk_introducer2"
        Me.chk_introducer2.Size = New System.Drawing.Size(16, 21)
        Me.chk_introducer2.TabIndex = 23
        '
        'chk_introducer1
        '
        Me.chk_introducer1.Location = New System.Drawing.Point(4, 15)
        Me.chk_introducer1.Name = "chk_introducer1"
        Me.chk_introducer1.Size = New System.Drawing.Size(16, 21)
        Me.chk_introducer1.TabIndex = 22
        '
        'cmb_introducer_Condition2
        '
        Me.cmb_introducer_Condition2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmb_introducer_Condition2.Enabled = False
        Me.cmb_introducer_Condition2.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cmb_introducer_Condition2.Items.AddRange(New Object() {"を含む", "を含まない", "である", "でない", "以上", "以下"})
        Me.cmb_introducer_Condition2.Location = New System.Drawing.Point(306, 37)
        Me.cmb_introducer_Condition2.Name = "cmb_introducer_Condition2"
        Me.cmb_introducer_Condition2.Size = New System.Drawing.Size(84, 20)
        Me.cmb_introducer_Condition2.TabIndex = 21
        '
        'cmb_introducer2
        '
        Me.cmb_introducer2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmb_introducer2.Enabled = False
        Me.cmb_introducer2.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cmb_introducer2.Items.AddRange(New Object() {"顧客コード", "氏名", "カナ", "郵便番号", "紹介者住所", "マンション名など", "電話番号1", "FAX", "電話番号2"})
        Me.cmb_introducer2.Location = New System.Drawing.Point(20, 37)
        Me.cmb_introducer2.Name = "cmb_introducer2"
        Me.cmb_introducer2.Size = New System.Drawing.Size(105, 21)
        Me.cmb_introducer2.TabIndex = 19
        '
        'cmb_introducer_Condition1
        '
        Me.cmb_introducer_Condition1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmb_introducer_Condition1.Enabled = False
        Me.cmb_introducer_Condition1.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cmb_introducer_Condition1.Items.AddRange(New Object() {"を含む", "を含まない", "である", "でない", "以上", "以下"})
        Me.cmb_introducer_Condition1.Location = New System.Drawing.Point(306, 15)
        Me.cmb_introducer_Condition1.Name = "cmb_introducer_Condition1"
        Me.cmb_introducer_Condition1.Size = New System.Drawing.Size(84, 20)
        Me.cmb_introducer_Condition1.TabIndex = 18
        '
        'cmb_introducer1
        '
        Me.cmb_introducer1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmb_introducer1.Enabled = False
        Me.cmb_introducer1.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cmb_introducer1.Items.AddRange(New Object() {"顧客コード", "氏名", "カナ", "郵便番号", "紹介者住所", "マンション名など", "電話番号1", "FAX", "電話番号2"})
        Me.cmb_introducer1.Location = New System.Drawing.Point(20, 15)
        Me.cmb_introducer1.Name = "cmb_introducer1"
        Me.cmb_introducer1.Size = New System.Drawing.Size(105, 21)
        Me.cmb_introducer1.TabIndex = 16
        '
        'GroupBox8
        '
        Me.GroupBox8.BackColor = System.Drawing.Color.FromArgb(CType(CType(130, Byte), Integer), CType(CType(195, Byte), Integer), CType(CType(240, Byte), Integer))
        Me.GroupBox8.Controls.Add(Me.txt_SearchCondition)
        Me.GroupBox8.Location = New System.Drawing.Point(416, 490)
        Me.GroupBox8.Name = "GroupBox8"
        Me.GroupBox8.Size = New System.Drawing.Size(495, 142)
        Me.GroupBox8.TabIndex = 16
        Me.GroupBox8.TabStop = False
        Me.GroupBox8.Text = "検索条件"
        '
        'txt_SearchCondition
        '
        Me.txt_SearchCondition.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.txt_SearchCondition.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt_SearchCondition.Location = New System.Drawing.Point(6, 17)
        Me.txt_SearchCondition.Multiline = True
        Me.txt_SearchCondition.Name = "txt_SearchCondition"
        Me.txt_SearchCondition.ReadOnly = True
        Me.txt_SearchCondition.ScrollBars = System.Windows.Forms.ScrollBars.Both
        Me.txt_SearchCondition.Size = New System.Drawing.Size(483, 119)
        Me.txt_SearchCondition.TabIndex = 1
        '
        'grp_history
        '
        Me.grp_history.BackColor = System.Drawing.Color.FromArgb(CType(CType(130, Byte), Integer), CType(CType(195, Byte), Integer), CType(CType(240, Byte), Integer))
        Me.grp_history.Controls.Add(Me.cmb_history_salesman_2)
        Me.grp_history.Controls.Add(Me.lbl_history_day_2)
        Me.grp_history.Controls.Add(Me.lbl_history_month_2)
        Me.grp_history.Controls.Add(Me.lbl_history_year_2)
        Me.grp_history.Controls.Add(Me.cmb_history_day_2)
        Me.grp_history.Controls.Add(Me.cmb_history_month_2)
        Me.grp_history.Controls.Add(Me.cmb_history_year_2)
        Me.grp_history.Controls.Add(Me.cmb_histoy_kind_2)
        Me.grp_history.Controls.Add(Me.txt_history_subject_2)
        Me.grp_history.Controls.Add(Me.cmb_history_salesman_1)
        Me.grp_history.Controls.Add(Me.lbl_history_day_1)
        Me.grp_history.Controls.Add(Me.lbl_history_month_1)
        Me.grp_history.Controls.Add(Me.lbl_history_year_1)
        Me.grp_history.Controls.Add(Me.cmb_history_day_1)
        Me.grp_history.Controls.Add(Me.cmb_history_month_1)
        Me.grp_history.Controls.Add(Me.cmb_history_year_1)
        Me.grp_history.Controls.Add(Me.cmb_histoy_kind_1)
        Me.grp_history.Controls.Add(Me.txt_history_subject_1)
        Me.grp_history.Controls.Add(Me.cmb_history_Condition2)
        Me.grp_history.Controls.Add(Me.cmb_history2)
        Me.grp_history.Controls.Add(Me.cmb_history_Condition1)
        Me.grp_history.Controls.Add(Me.cmb_history1)
        Me.grp_history.Controls.Add(Me.chk_history2)
        Me.grp_history.Controls.Add(Me.chk_history1)
        Me.grp_history.Location = New System.Drawing.Point(16, 306)
        Me.grp_history.Name = "grp_history"
        Me.grp_history.Size = New System.Drawing.Size(396, 65)
        Me.grp_history.TabIndex = 17
        Me.grp_history.TabStop = False
        Me.grp_history.Text = "履歴情報"
        '
        'cmb_history_salesman_2
        '
        Me.cmb_history_salesman_2.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cmb_history_salesman_2.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.cmb_history_salesman_2.Location = New System.Drawing.Point(243, 162)
        Me.cmb_history_salesman_2.Name = "cmb_history_salesman_2"
        Me.cmb_history_salesman_2.Size = New System.Drawing.Size(177, 20)
        Me.cmb_history_salesman_2.TabIndex = 198
        '
        'lbl_history_day_2
        '
        Me.lbl_history_day_2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_history_day_2.Location = New System.Drawing.Point(402, 89)
        Me.lbl_history_day_2.Name = "lbl_history_day_2"
        Me.lbl_history_day_2.Size = New System.Drawing.Size(15, 19)
        Me.lbl_history_day_2.TabIndex = 197
        Me.lbl_history_day_2.Text = "日"
        Me.lbl_history_day_2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_history_month_2
        '
        Me.lbl_history_month_2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_history_month_2.Location = New System.Drawing.Point(349, 89)
        Me.lbl_history_month_2.Name = "lbl_history_month_2"
        Me.lbl_history_month_2.Size = New System.Drawing.Size(17, 19)
        Me.lbl_history_month_2.TabIndex = 196
        Me.lbl_history_month_2.Text = "月"
        Me.lbl_history_month_2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_history_year_2
        '
        Me.lbl_history_year_2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_history_year_2.Location = New System.Drawing.Point(295, 89)
        Me.lbl_history_year_2.Name = "lbl_history_year_2"
        Me.lbl_history_year_2.Size = New System.Drawing.Size(16, 19)
        Me.lbl_history_year_2.TabIndex = 195
        Me.lbl_history_year_2.Text = "年"
        Me.lbl_history_year_2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'cmb_history_day_2
        '
        Me.cmb_history_day_2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmb_history_day_2.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cmb_history_day_2.Items.AddRange(New Object() {"", "01", "02", "03", "04", "05", "06", "07", "08", "09", "10", "11", "12", "13", "14", "15", "16", "17", "18", "19", "20", "21", "22", "23", "24", "25", "26", "27", "28", "29", "30", "31"})
        Me.cmb_history_day_2.Location = New System.Drawing.Point(367, 89)
        Me.cmb_history_day_2.Name = "cmb_history_day_2"
        Me.cmb_history_day_2.Size = New System.Drawing.Size(38, 20)
        Me.cmb_history_day_2.TabIndex = 194
        '
        'cmb_history_month_2
        '
        Me.cmb_history_month_2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmb_history_month_2.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cmb_history_month_2.Items.AddRange(New Object() {"", "01", "02", "03", "04", "05", "06", "07", "08", "09", "10", "11", "12"})
        Me.cmb_history_month_2.Location = New System.Drawing.Point(310, 89)
        Me.cmb_history_month_2.Name = "cmb_history_month_2"
        Me.cmb_history_month_2.Size = New System.Drawing.Size(38, 20)
        Me.cmb_history_month_2.TabIndex = 193
        '
        'cmb_history_year_2
        '
        Me.cmb_history_year_2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmb_history_year_2.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cmb_history_year_2.Items.AddRange(New Object() {"1900", "1901", "1902", "1903", "1904", "1905", "1906", "1907", "1908", "1909", "1910", "1911", "1912", "1913", "1914", "1915", "1916", "1917", "1918", "1919", "1920", "1921", "1922", "1923", "1924", "1925", "1926", "1927", "1928", "1929", "1930", "1931", "1932", "1933", "1934", "1935", "1936", "1937", "1938", "1939", "1940", "1941", "1942", "1943", "1944", "1945", "1946", "1947", "1948", "1949", "1950", "1951", "1952", "1953", "1954", "1955", "1956", "1957", "1958", "1959", "1960", "1961", "1962", "1963", "1964", "1965", "1966", "1967", "1968", "1969", "1970", "1971", "1972", "1973", "1974", "1975", "1976", "1977", "1978", "1979", "1980", "1981", "1982", "1983", "1984", "1985", "1986", "1987", "1988", "1989", "1990", "1991", "1992", "1993", "1994", "1995", "1996", "1997", "1998", "1999", "2000", "2001", "2002", "2003", "2004", "2005", "2006", "2007"})
        Me.cmb_history_year_2.Location = New System.Drawing.Point(243, 89)
        Me.cmb_history_year_2.Name = "cmb_history_year_2"
        Me.cmb_history_year_2.Size = New System.Drawing.Size(52, 20)
        Me.cmb_history_year_2.TabIndex = 192
        '
        'cmb_histoy_kind_2
        '
        Me.cmb_histoy_kind_2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmb_histoy_kind_2.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cmb_histoy_kind_2.Location = New System.Drawing.Point(243, 115)
        Me.cmb_histoy_kind_2.Name = "cmb_histoy_kind_2"
        Me.cmb_histoy_kind_2.Size = New System.Drawing.Size(177, 20)
        Me.cmb_histoy_kind_2.TabIndex = 190
        '
        'txt_history_subject_2
        '
        Me.txt_history_subject_2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt_history_subject_2.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txt_history_subject_2.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.txt_history_subject_2.Location = New System.Drawing.Point(243, 139)
        Me.txt_history_subject_2.MaxLength = 100
        Me.txt_history_subject_2.Name = "txt_history_subject_2"
        Me.txt_history_subject_2.Size = New System.Drawing.Size(177, 19)
        Me.txt_history_subject_2.TabIndex = 191
        '
        'cmb_history_salesman_1
        '
        Me.cmb_history_salesman_1.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cmb_history_salesman_1.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.cmb_history_salesman_1.Location = New System.Drawing.Point(20, 164)
        Me.cmb_history_salesman_1.Name = "cmb_history_salesman_1"
        Me.cmb_history_salesman_1.Size = New System.Drawing.Size(177, 20)
        Me.cmb_history_salesman_1.TabIndex = 189
        '
        'lbl_history_day_1
        '
        Me.lbl_history_day_1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_history_day_1.Location = New System.Drawing.Point(179, 91)
        Me.lbl_history_day_1.Name = "lbl_history_day_1"
        Me.lbl_history_day_1.Size = New System.Drawing.Size(15, 19)
        Me.lbl_history_day_1.TabIndex = 188
        Me.lbl_history_day_1.Text = "日"
        Me.lbl_history_day_1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_history_month_1
        '
        Me.lbl_history_month_1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_history_month_1.Location = New System.Drawing.Point(126, 91)
        Me.lbl_history_month_1.Name = "lbl_history_month_1"
        Me.lbl_history_month_1.Size = New System.Drawing.Size(17, 19)
        Me.lbl_history_month_1.TabIndex = 187
        Me.lbl_history_month_1.Text = "月"
        Me.lbl_history_month_1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_history_year_1
        '
        Me.lbl_history_year_1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_history_year_1.Location = New System.Drawing.Point(72, 91)
        Me.lbl_history_year_1.Name = "lbl_history_year_1"
        Me.lbl_history_year_1.Size = New System.Drawing.Size(16, 19)
        Me.lbl_history_year_1.TabIndex = 186
        Me.lbl_history_year_1.Text = "年"
        Me.lbl_history_year_1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'cmb_history_day_1
        '
        Me.cmb_history_day_1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmb_history_day_1.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cmb_history_day_1.Items.AddRange(New Object() {"", "01", "02", "03", "04", "05", "06", "07", "08", "09", "10", "11", "12", "13", "14", "15", "16", "17", "18", "19", "20", "21", "22", "23", "24", "25", "26", "27", "28", "29", "30", "31"})
        Me.cmb_history_day_1.Location = New System.Drawing.Point(144, 91)
        Me.cmb_history_day_1.Name = "cmb_history_day_1"
        Me.cmb_history_day_1.Size = New System.Drawing.Size(38, 20)
        Me.cmb_history_day_1.TabIndex = 185
        '
        'cmb_history_month_1
        '
        Me.cmb_history_month_1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmb_history_month_1.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cmb_history_month_1.Items.AddRange(New Object() {"", "01", "02", "03", "04", "05", "06", "07", "08", "09", "10", "11", "12"})
        Me.cmb_history_month_1.Location = New System.Drawing.Point(87, 91)
        Me.cmb_history_month_1.Name = "cmb_history_month_1"
        Me.cmb_history_month_1.Size = New System.Drawing.Size(38, 20)
        Me.cmb_history_month_1.TabIndex = 184
        '
        'cmb_history_year_1
        '
        Me.cmb_history_year_1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmb_history_year_1.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cmb_history_year_1.Items.AddRange(New Object() {"1900", "1901", "1902", "1903", "1904", "1905", "1906", "1907", "1908", "1909", "1910", "1911", "1912", "1913", "1914", "1915", "1916", "1917", "1918", "1919", "1920", "1921", "1922", "1923", "1924", "1925", "1926", "1927", "1928", "1929", "1930", "1931", "1932", "1933", "1934", "1935", "1936", "1937", "1938", "1939", "1940", "1941", "1942", "1943", "1944", "1945", "1946", "1947", "1948", "1949", "1950", "1951", "1952", "1953", "1954", "1955", "1956", "1957", "1958", "1959", "1960", "1961", "1962", "1963", "1964", "1965", "1966", "1967", "1968", "1969", "1970", "1971", "1972", "1973", "1974", "1975", "1976", "1977", "1978", "1979", "1980", "1981", "1982", "1983", "1984", "1985", "1986", "1987", "1988", "1989", "1990", "1991", "1992", "1993", "1994", "1995", "1996", "1997", "1998", "1999", "2000", "2001", "2002", "2003", "2004", "2005", "2006", "2007"})
        Me.cmb_history_year_1.Location = New System.Drawing.Point(20, 91)
        Me.cmb_history_year_1.Name = "cmb_history_year_1"
        Me.cmb_history_year_1.Size = New System.Drawing.Size(52, 20)
        Me.cmb_history_year_1.TabIndex = 183
        '
        'cmb_histoy_kind_1
        '
        Me.cmb_histoy_kind_1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmb_histoy_kind_1.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cmb_histoy_kind_1.Location = New System.Drawing.Point(20, 117)
        Me.cmb_histoy_kind_1.Name = "cmb_histoy_kind_1"
        Me.cmb_histoy_kind_1.Size = New System.Drawing.Size(177, 20)
        Me.cmb_histoy_kind_1.TabIndex = 181
        '
        'txt_history_subject_1
        '
        Me.txt_history_subject_1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt_history_subject_1.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txt_history_subject_1.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.txt_history_subject_1.Location = New System.Drawing.Point(20, 141)
        Me.txt_history_subject_1.MaxLength = 100
        Me.txt_history_subject_1.Name = "txt_history_subject_1"
        Me.txt_history_subject_1.Size = New System.Drawing.Size(177, 19)
        Me.txt_history_subject_1.TabIndex = 182
        '
        'cmb_history_Condition2
        '
        Me.cmb_history_Condition2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmb_history_Condition2.Enabled = False
        Me.cmb_history_Condition2.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cmb_history_Condition2.Items.AddRange(New Object() {"を含む", "を含まない", "である", "でない", "以上", "以下"})
        Me.cmb_history_Condition2.Location = New System.Drawing.Point(306, 38)
        Me.cmb_history_Condition2.Name = "cmb_history_Condition2"
        Me.cmb_history_Condition2.Size = New System.Drawing.Size(84, 20)
        Me.cmb_history_Condition2.TabIndex = 34
        '
        'cmb_history2
        '
        Me.cmb_history2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmb_history2.Enabled = False
        Me.cmb_history2.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cmb_history2.Items.AddRange(New Object() {"営業日", "販促種類", "件名", "担当者"})
        Me.cmb_history2.Location = New System.Drawing.Point(20, 38)
        Me.cmb_history2.Name = "cmb_history2"
        Me.cmb_history2.Size = New System.Drawing.Size(105, 21)
        Me.cmb_history2.TabIndex = 32
        '
        'cmb_history_Condition1
        '
        Me.cmb_history_Condition1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmb_history_Condition1.Enabled = False
        Me.cmb_history_Condition1.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cmb_history_Condition1.Items.AddRange(New Object() {"を含む", "を含まない", "である", "でない", "以上", "以下"})
        Me.cmb_history_Condition1.Location = New System.Drawing.Point(306, 16)
        Me.cmb_history_Condition1.Name = "cmb_history_Condition1"
        Me.cmb_history_Condition1.Size = New System.Drawing.Size(84, 20)
        Me.cmb_history_Condition1.TabIndex = 31
        '
        'cmb_history1
        '
        Me.cmb_history1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmb_history1.Enabled = False
        Me.cmb_history1.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cmb_history1.Items.AddRange(New Object() {"営業日", "販促種類", "件名", "担当者"})
        Me.cmb_history1.Location = New System.Drawing.Point(20, 15)
        Me.cmb_history1.Name = "cmb_history1"
        Me.cmb_history1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmb_history1.Size = New System.Drawing.Size(105, 21)
        Me.cmb_history1.TabIndex = 29
        '
        'chk_history2
        '
        Me.chk_history2.Location = New System.Drawing.Point(4, 36)
        Me.chk_history2.Name = "chk_history2"
        Me.chk_history2.Size = New System.Drawing.Size(16, 24)
        Me.chk_history2.TabIndex = 25
        '
        'chk_history1
        '
        Me.chk_history1.Location = New System.Drawing.Point(4, 14)
        Me.chk_history1.Name = "chk_history1"
        Me.chk_history1.Size = New System.Drawing.Size(16, 24)
        Me.chk_history1.TabIndex = 24
        '
        'txt_searchSQL
        '
        Me.txt_searchSQL.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.txt_searchSQL.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt_searchSQL.Location = New System.Drawing.Point(253, 3)
        Me.txt_searchSQL.Multiline = True
        Me.txt_searchSQL.Name = "txt_searchSQL"
        Me.txt_searchSQL.ScrollBars = System.Windows.Forms.ScrollBars.Both
        Me.txt_searchSQL.Size = New System.Drawing.Size(383, 38)
        Me.txt_searchSQL.TabIndex = 20
        Me.txt_searchSQL.Visible = False
        '
        'grp_house
        '
        Me.grp_house.BackColor = System.Drawing.Color.FromArgb(CType(CType(130, Byte), Integer), CType(CType(195, Byte), Integer), CType(CType(240, Byte), Integer))
        Me.grp_house.Controls.Add(Me.txt_common_id_6)
        Me.grp_house.Controls.Add(Me.txt_common_id_5)
        Me.grp_house.Controls.Add(Me.txt_common_id_4)
        Me.grp_house.Controls.Add(Me.txt_common_id_3)
        Me.grp_house.Controls.Add(Me.txt_common_id_2)
        Me.grp_house.Controls.Add(Me.txt_common_id_1)
        Me.grp_house.Controls.Add(Me.txt_house_zip_bottom_6)
        Me.grp_house.Controls.Add(Me.txt_house_zip_top_6)
        Me.grp_house.Controls.Add(Me.txt_house_building_area_6)
        Me.grp_house.Controls.Add(Me.txt_house_land_area_6)
        Me.grp_house.Controls.Add(Me.txt_house_parking_6)
        Me.grp_house.Controls.Add(Me.txt_house_fax_bottom_6)
        Me.grp_house.Controls.Add(Me.txt_house_fax_middle_6)
        Me.grp_house.Controls.Add(Me.txt_house_fax_top_6)
        Me.grp_house.Controls.Add(Me.txt_house_phone_bottom_6)
        Me.grp_house.Controls.Add(Me.txt_house_phone_middle_6)
        Me.grp_house.Controls.Add(Me.txt_house_phone_top_6)
        Me.grp_house.Controls.Add(Me.cmb_house_build_years_6)
        Me.grp_house.Controls.Add(Me.cmb_house_building_unit_6)
        Me.grp_house.Controls.Add(Me.cmb_house_land_unit_6)
        Me.grp_house.Controls.Add(Me.lbl_house_fax_top_hihun2_6)
        Me.grp_house.Controls.Add(Me.cmb_house_layout_6)
        Me.grp_house.Controls.Add(Me.cmb_house_building_structure_6)
        Me.grp_house.Controls.Add(Me.cmb_house_maker_6)
        Me.grp_house.Controls.Add(Me.lbl_house_fax_top_hihun1_6)
        Me.grp_house.Controls.Add(Me.cmb_house_building_type_6)
        Me.grp_house.Controls.Add(Me.lbl_house_phone_hihun2_6)
        Me.grp_house.Controls.Add(Me.cmb_house_Possession_6)
        Me.grp_house.Controls.Add(Me.lbl_house_phone_hihun1_6)
        Me.grp_house.Controls.Add(Me.lbl_house_zip_hihun_6)
        Me.grp_house.Controls.Add(Me.txt_house_address2_6)
        Me.grp_house.Controls.Add(Me.txt_house_address1_6)
        Me.grp_house.Controls.Add(Me.txt_house_name_6)
        Me.grp_house.Controls.Add(Me.txt_house_zip_bottom_5)
        Me.grp_house.Controls.Add(Me.txt_house_zip_top_5)
        Me.grp_house.Controls.Add(Me.txt_house_building_area_5)
        Me.grp_house.Controls.Add(Me.txt_house_land_area_5)
        Me.grp_house.Controls.Add(Me.txt_house_parking_5)
        Me.grp_house.Controls.Add(Me.txt_house_fax_bottom_5)
        Me.grp_house.Controls.Add(Me.txt_house_fax_middle_5)
        Me.grp_house.Controls.Add(Me.txt_house_fax_top_5)
        Me.grp_house.Controls.Add(Me.txt_house_phone_bottom_5)
        Me.grp_house.Controls.Add(Me.txt_house_phone_middle_5)
        Me.grp_house.Controls.Add(Me.txt_house_phone_top_5)
        Me.grp_house.Controls.Add(Me.cmb_house_build_years_5)
        Me.grp_house.Controls.Add(Me.cmb_house_building_unit_5)
        Me.grp_house.Controls.Add(Me.cmb_house_land_unit_5)
        Me.grp_house.Controls.Add(Me.lbl_house_fax_top_hihun2_5)
        Me.grp_house.Controls.Add(Me.cmb_house_layout_5)
        Me.grp_house.Controls.Add(Me.cmb_house_building_structure_5)
        Me.grp_house.Controls.Add(Me.cmb_house_maker_5)
        Me.grp_house.Controls.Add(Me.lbl_house_fax_top_hihun1_5)
        Me.grp_house.Controls.Add(Me.cmb_house_building_type_5)
        Me.grp_house.Controls.Add(Me.lbl_house_phone_hihun2_5)
        Me.grp_house.Controls.Add(Me.cmb_house_Possession_5)
        Me.grp_house.Controls.Add(Me.lbl_house_phone_hihun1_5)
        Me.grp_house.Controls.Add(Me.lbl_house_zip_hihun_5)
        Me.grp_house.Controls.Add(Me.txt_house_address2_5)
        Me.grp_house.Controls.Add(Me.txt_house_address1_5)
        Me.grp_house.Controls.Add(Me.txt_house_name_5)
        Me.grp_house.Controls.Add(Me.txt_house_zip_bottom_4)
        Me.grp_house.Controls.Add(Me.txt_house_zip_top_4)
        Me.grp_house.Controls.Add(Me.txt_house_building_area_4)
        Me.grp_house.Controls.Add(Me.txt_house_land_area_4)
        Me.grp_house.Controls.Add(Me.txt_house_parking_4)
        Me.grp_house.Controls.Add(Me.txt_house_fax_bottom_4)
        Me.grp_house.Controls.Add(Me.txt_house_fax_middle_4)
        Me.grp_house.Controls.Add(Me.txt_house_fax_top_4)
        Me.grp_house.Controls.Add(Me.txt_house_phone_bottom_4)
        Me.grp_house.Controls.Add(Me.txt_house_phone_middle_4)
        Me.grp_house.Controls.Add(Me.txt_house_phone_top_4)
        Me.grp_house.Controls.Add(Me.cmb_house_build_years_4)
        Me.grp_house.Controls.Add(Me.cmb_house_building_unit_4)
        Me.grp_house.Controls.Add(Me.cmb_house_land_unit_4)
        Me.grp_house.Controls.Add(Me.lbl_house_fax_top_hihun2_4)
        Me.grp_house.Controls.Add(Me.cmb_house_layout_4)
        Me.grp_house.Controls.Add(Me.cmb_house_building_structure_4)
        Me.grp_house.Controls.Add(Me.cmb_house_maker_4)
        Me.grp_house.Controls.Add(Me.lbl_house_fax_top_hihun1_4)
        Me.grp_house.Controls.Add(Me.cmb_house_building_type_4)
        Me.grp_house.Controls.Add(Me.lbl_house_phone_hihun2_4)
        Me.grp_house.Controls.Add(Me.cmb_house_Possession_4)
        Me.grp_house.Controls.Add(Me.lbl_house_phone_hihun1_4)
        Me.grp_house.Controls.Add(Me.lbl_house_zip_hihun_4)
        Me.grp_house.Controls.Add(Me.txt_house_address2_4)
        Me.grp_house.Controls.Add(Me.txt_house_address1_4)
        Me.grp_house.Controls.Add(Me.txt_house_name_4)
        Me.grp_house.Controls.Add(Me.txt_house_zip_bottom_3)
        Me.grp_house.Controls.Add(Me.txt_house_zip_top_3)
        Me.grp_house.Controls.Add(Me.txt_house_building_area_3)
        Me.grp_house.Controls.Add(Me.txt_house_land_area_3)
        Me.grp_house.Controls.Add(Me.txt_house_parking_3)
        Me.grp_house.Controls.Add(Me.txt_house_fax_bottom_3)
        Me.grp_house.Controls.Add(Me.txt_house_fax_middle_3)
        Me.grp_house.Controls.Add(Me.txt_house_fax_top_3)
        Me.grp_house.Controls.Add(Me.txt_house_phone_bottom_3)
        Me.grp_house.Controls.Add(Me.txt_house_phone_middle_3)
        Me.grp_house.Controls.Add(Me.txt_house_phone_top_3)
        Me.grp_house.Controls.Add(Me.cmb_house_build_years_3)
        Me.grp_house.Controls.Add(Me.cmb_house_building_unit_3)
        Me.grp_house.Controls.Add(Me.cmb_house_land_unit_3)
        Me.grp_house.Controls.Add(Me.lbl_house_fax_top_hihun2_3)
        Me.grp_house.Controls.Add(Me.cmb_house_layout_3)
        Me.grp_house.Controls.Add(Me.cmb_house_building_structure_3)
        Me.grp_house.Controls.Add(Me.cmb_house_maker_3)
        Me.grp_house.Controls.Add(Me.lbl_house_fax_top_hihun1_3)
        Me.grp_house.Controls.Add(Me.cmb_house_building_type_3)
        Me.grp_house.Controls.Add(Me.lbl_house_phone_hihun2_3)
        Me.grp_house.Controls.Add(Me.cmb_house_Possession_3)
        Me.grp_house.Controls.Add(Me.lbl_house_phone_hihun1_3)
        Me.grp_house.Controls.Add(Me.lbl_house_zip_hihun_3)
        Me.grp_house.Controls.Add(Me.txt_house_address2_3)
        Me.grp_house.Controls.Add(Me.txt_house_address1_3)
        Me.grp_house.Controls.Add(Me.txt_house_name_3)
        Me.grp_house.Controls.Add(Me.txt_house_zip_bottom_2)
        Me.grp_house.Controls.Add(Me.txt_house_zip_top_2)
        Me.grp_house.Controls.Add(Me.txt_house_building_area_2)
        Me.grp_house.Controls.Add(Me.txt_house_land_area_2)
        Me.grp_house.Controls.Add(Me.txt_house_parking_2)
        Me.grp_house.Controls.Add(Me.txt_house_fax_bottom_2)
        Me.grp_house.Controls.Add(Me.txt_house_fax_middle_2)
        Me.grp_house.Controls.Add(Me.txt_house_fax_top_2)
        Me.grp_house.Controls.Add(Me.txt_house_phone_bottom_2)
        Me.grp_house.Controls.Add(Me.txt_house_phone_middle_2)
        Me.grp_house.Controls.Add(Me.txt_house_phone_top_2)
        Me.grp_house.Controls.Add(Me.cmb_house_build_years_2)
        Me.grp_house.Controls.Add(Me.cmb_house_building_unit_2)
        Me.grp_house.Controls.Add(Me.cmb_house_land_unit_2)
        Me.grp_house.Controls.Add(Me.lbl_house_fax_top_hihun2_2)
        Me.grp_house.Controls.Add(Me.cmb_house_layout_2)
        Me.grp_house.Controls.Add(Me.cmb_house_building_structure_2)
        Me.grp_house.Controls.Add(Me.cmb_house_maker_2)
        Me.grp_house.Controls.Add(Me.lbl_house_fax_top_hihun1_2)
        Me.grp_house.Controls.Add(Me.cmb_house_building_type_2)
        Me.grp_house.Controls.Add(Me.lbl_house_phone_hihun2_2)
        Me.grp_house.Controls.Add(Me.cmb_house_Possession_2)
        Me.grp_house.Controls.Add(Me.lbl_house_phone_hihun1_2)
        Me.grp_house.Controls.Add(Me.lbl_house_zip_hihun_2)
        Me.grp_house.Controls.Add(Me.txt_house_address2_2)
        Me.grp_house.Controls.Add(Me.txt_house_address1_2)
        Me.grp_house.Controls.Add(Me.txt_house_name_2)
        Me.grp_house.Controls.Add(Me.txt_house_zip_bottom_1)
        Me.grp_house.Controls.Add(Me.txt_house_zip_top_1)
        Me.grp_house.Controls.Add(Me.txt_house_building_area_1)
        Me.grp_house.Controls.Add(Me.txt_house_land_area_1)
        Me.grp_house.Controls.Add(Me.txt_house_parking_1)
        Me.grp_house.Controls.Add(Me.txt_house_fax_bottom_1)
        Me.grp_house.Controls.Add(Me.txt_house_fax_middle_1)
        Me.grp_house.Controls.Add(Me.txt_house_fax_top_1)
        Me.grp_house.Controls.Add(Me.txt_house_phone_bottom_1)
        Me.grp_house.Controls.Add(Me.txt_house_phone_middle_1)
        Me.grp_house.Controls.Add(Me.txt_house_phone_top_1)
        Me.grp_house.Controls.Add(Me.cmb_house_build_years_1)
        Me.grp_house.Controls.Add(Me.cmb_house_building_unit_1)
        Me.grp_house.Controls.Add(Me.cmb_house_land_unit_1)
        Me.grp_house.Controls.Add(Me.lbl_house_fax_top_hihun2_1)
        Me.grp_house.Controls.Add(Me.cmb_house_layout_1)
        Me.grp_house.Controls.Add(Me.cmb_house_building_structure_1)
        Me.grp_house.Controls.Add(Me.cmb_house_maker_1)
        Me.grp_house.Controls.Add(Me.lbl_house_fax_top_hihun1_1)
        Me.grp_house.Controls.Add(Me.cmb_house_building_type_1)
        Me.grp_house.Controls.Add(Me.lbl_house_phone_hihun2_1)
        Me.grp_house.Controls.Add(Me.cmb_house_Possession_1)
        Me.grp_house.Controls.Add(Me.lbl_house_phone_hihun1_1)
        Me.grp_house.Controls.Add(Me.lbl_house_zip_hihun_1)
        Me.grp_house.Controls.Add(Me.txt_house_address2_1)
        Me.grp_house.Controls.Add(Me.txt_house_address1_1)
        Me.grp_house.Controls.Add(Me.txt_house_name_1)
        Me.grp_house.Controls.Add(Me.cmb_House_Condition6)
        Me.grp_house.Controls.Add(Me.cmb_House_Condition5)
        Me.grp_house.Controls.Add(Me.cmb_House_Condition4)
        Me.grp_house.Controls.Add(Me.cmb_House6)
        Me.grp_house.Controls.Add(Me.cmb_House5)
        Me.grp_house.Controls.Add(Me.cmb_House4)
        Me.grp_house.Controls.Add(Me.chk_House6)
        Me.grp_house.Controls.Add(Me.chk_House5)
        Me.grp_house.Controls.Add(Me.chk_House4)
        Me.grp_house.Controls.Add(Me.cmb_House_Condition3)
        Me.grp_house.Controls.Add(Me.cmb_House3)
        Me.grp_house.Controls.Add(Me.cmb_House_Condition2)
        Me.grp_house.Controls.Add(Me.cmb_House2)
        Me.grp_house.Controls.Add(Me.cmb_House_Condition1)
        Me.grp_house.Controls.Add(Me.cmb_House1)
        Me.grp_house.Controls.Add(Me.chk_House3)
        Me.grp_house.Controls.Add(Me.chk_House2)
        Me.grp_house.Controls.Add(Me.chk_House1)
        Me.grp_house.Location = New System.Drawing.Point(16, 374)
        Me.grp_house.Name = "grp_house"
        Me.grp_house.Size = New System.Drawing.Size(396, 144)
        Me.grp_house.TabIndex = 21
        Me.grp_house.TabStop = False
        Me.grp_house.Text = "物件基本情報"
        '
        'txt_common_id_6
        '
        Me.txt_common_id_6.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
    End Sub

#End Region

End Class
