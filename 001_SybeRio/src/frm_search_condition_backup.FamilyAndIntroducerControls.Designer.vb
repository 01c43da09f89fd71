Partial Class frm_search_condition_backup
    Inherits System.Windows.Forms.Form

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart4()

        Me.cmb_Family_generation_2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmb_Family_generation_2.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cmb_Family_generation_2.Location = New System.Drawing.Point(255, 183)
        Me.cmb_Family_generation_2.Name = "cmb_Family_generation_2"
        Me.cmb_Family_generation_2.Size = New System.Drawing.Size(84, 20)
        Me.cmb_Family_generation_2.TabIndex = 249
        '
        'lbl_Family_birthday_month_2
        '
        Me.lbl_Family_birthday_month_2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_Family_birthday_month_2.Location = New System.Drawing.Point(360, 159)
        Me.lbl_Family_birthday_month_2.Name = "lbl_Family_birthday_month_2"
        Me.lbl_Family_birthday_month_2.Size = New System.Drawing.Size(16, 20)
        Me.lbl_Family_birthday_month_2.TabIndex = 253
        Me.lbl_Family_birthday_month_2.Text = "月"
        Me.lbl_Family_birthday_month_2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'cmb_Family_relation_2
        '
        Me.cmb_Family_relation_2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmb_Family_relation_2.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cmb_Family_relation_2.Location = New System.Drawing.Point(255, 136)
        Me.cmb_Family_relation_2.Name = "cmb_Family_relation_2"
        Me.cmb_Family_relation_2.Size = New System.Drawing.Size(177, 20)
        Me.cmb_Family_relation_2.TabIndex = 245
        '
        'lbl_Family_birthday_year_2
        '
        Me.lbl_Family_birthday_year_2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_Family_birthday_year_2.Location = New System.Drawing.Point(302, 159)
        Me.lbl_Family_birthday_year_2.Name = "lbl_Family_birthday_year_2"
        Me.lbl_Family_birthday_year_2.Size = New System.Drawing.Size(16, 20)
        Me.lbl_Family_birthday_year_2.TabIndex = 252
        Me.lbl_Family_birthday_year_2.Text = "年"
        Me.lbl_Family_birthday_year_2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'cmb_Family_birthday_year_2
        '
        Me.cmb_Family_birthday_year_2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmb_Family_birthday_year_2.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cmb_Family_birthday_year_2.Items.AddRange(New Object() {"1900", "1901", "1902", "1903", "1904", "1905", "1906", "1907", "1908", "1909", "1910", "1911", "1912", "1913", "1914", "1915", "1916", "1917", "1918", "1919", "1920", "1921", "1922", "1923", "1924", "1925", "1926", "1927", "1928", "1929", "1930", "1931", "1932", "1933", "1934", "1935", "1936", "1937", "1938", "1939", "1940", "1941", "1942", "1943", "1944", "1945", "1946", "1947", "1948", "1949", "1950", "1951", "1952", "1953", "1954", "1955", "1956", "1957", "1958", "1959", "1960", "1961", "1962", "1963", "1964", "1965", "1966", "1967", "1968", "1969", "1970", "1971", "1972", "1973", "1974", "1975", "1976", "1977", "1978", "1979", "1980", "1981", "1982", "1983", "1984", "1985", "1986", "1987", "1988", "1989", "1990", "1991", "1992", "1993", "1994", "1995", "1996", "1997", "1998", "1999", "2000", "2001", "2002", "2003", "2004", "2005", "2006", "2007"})
        Me.cmb_Family_birthday_year_2.Location = New System.Drawing.Point(255, 159)
        Me.cmb_Family_birthday_year_2.Name = "cmb_Family_birthday_year_2"
        Me.cmb_Family_birthday_year_2.Size = New System.Drawing.Size(52, 20)
        Me.cmb_Family_birthday_year_2.TabIndex = 246
        '
        'cmb_Family_birthday_day_2
        '
        Me.cmb_Family_birthday_day_2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmb_Family_birthday_day_2.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cmb_Family_birthday_day_2.Items.AddRange(New Object() {"", "01", "02", "03", "04", "05", "06", "07", "08", "09", "10", "11", "12", "13", "14", "15", "16", "17", "18", "19", "20", "21", "22", "23", "24", "25", "26", "27", "28", "29", "30", "31"})
        Me.cmb_Family_birthday_day_2.Location = New System.Drawing.Point(377, 158)
        Me.cmb_Family_birthday_day_2.Name = "cmb_Family_birthday_day_2"
        Me.cmb_Family_birthday_day_2.Size = New System.Drawing.Size(38, 20)
        Me.cmb_Family_birthday_day_2.TabIndex = 248
        '
        'cmb_Family_birthday_month_2
        '
        Me.cmb_Family_birthday_month_2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmb_Family_birthday_month_2.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cmb_Family_birthday_month_2.Items.AddRange(New Object() {"", "01", "02", "03", "04", "05", "06", "07", "08", "09", "10", "11", "12"})
        Me.cmb_Family_birthday_month_2.Location = New System.Drawing.Point(318, 159)
        Me.cmb_Family_birthday_month_2.Name = "cmb_Family_birthday_month_2"
        Me.cmb_Family_birthday_month_2.Size = New System.Drawing.Size(38, 20)
        Me.cmb_Family_birthday_month_2.TabIndex = 247
        '
        'txt_Family_name_kana_1
        '
        Me.txt_Family_name_kana_1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt_Family_name_kana_1.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txt_Family_name_kana_1.ImeMode = System.Windows.Forms.ImeMode.Katakana
        Me.txt_Family_name_kana_1.LmitType = SybeRio.LimitTextBox.num_LmitType.ZENKAKU_KANA
        Me.txt_Family_name_kana_1.Location = New System.Drawing.Point(41, 113)
        Me.txt_Family_name_kana_1.MaxLength = 40
        Me.txt_Family_name_kana_1.Name = "txt_Family_name_kana_1"
        Me.txt_Family_name_kana_1.Size = New System.Drawing.Size(177, 19)
        Me.txt_Family_name_kana_1.TabIndex = 232
        '
        'cmb_Family_living_1
        '
        Me.cmb_Family_living_1.BackColor = System.Drawing.SystemColors.Window
        Me.cmb_Family_living_1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmb_Family_living_1.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cmb_Family_living_1.Location = New System.Drawing.Point(41, 229)
        Me.cmb_Family_living_1.Name = "cmb_Family_living_1"
        Me.cmb_Family_living_1.Size = New System.Drawing.Size(84, 20)
        Me.cmb_Family_living_1.TabIndex = 239
        '
        'cmb_Family_sex_1
        '
        Me.cmb_Family_sex_1.BackColor = System.Drawing.SystemColors.Window
        Me.cmb_Family_sex_1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmb_Family_sex_1.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cmb_Family_sex_1.Location = New System.Drawing.Point(41, 205)
        Me.cmb_Family_sex_1.Name = "cmb_Family_sex_1"
        Me.cmb_Family_sex_1.Size = New System.Drawing.Size(84, 20)
        Me.cmb_Family_sex_1.TabIndex = 238
        '
        'txt_Family_name_1
        '
        Me.txt_Family_name_1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt_Family_name_1.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txt_Family_name_1.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.txt_Family_name_1.Location = New System.Drawing.Point(41, 91)
        Me.txt_Family_name_1.MaxLength = 40
        Me.txt_Family_name_1.Name = "txt_Family_name_1"
        Me.txt_Family_name_1.Size = New System.Drawing.Size(177, 19)
        Me.txt_Family_name_1.TabIndex = 231
        '
        'lbl_Family_birthday_day_1
        '
        Me.lbl_Family_birthday_day_1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_Family_birthday_day_1.Location = New System.Drawing.Point(202, 159)
        Me.lbl_Family_birthday_day_1.Name = "lbl_Family_birthday_day_1"
        Me.lbl_Family_birthday_day_1.Size = New System.Drawing.Size(16, 20)
        Me.lbl_Family_birthday_day_1.TabIndex = 242
        Me.lbl_Family_birthday_day_1.Text = "日"
        Me.lbl_Family_birthday_day_1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'cmb_Family_generation_1
        '
        Me.cmb_Family_generation_1.BackColor = System.Drawing.SystemColors.Window
        Me.cmb_Family_generation_1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmb_Family_generation_1.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cmb_Family_generation_1.Location = New System.Drawing.Point(41, 182)
        Me.cmb_Family_generation_1.Name = "cmb_Family_generation_1"
        Me.cmb_Family_generation_1.Size = New System.Drawing.Size(84, 20)
        Me.cmb_Family_generation_1.TabIndex = 237
        '
        'lbl_Family_birthday_month_1
        '
        Me.lbl_Family_birthday_month_1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_Family_birthday_month_1.Location = New System.Drawing.Point(145, 159)
        Me.lbl_Family_birthday_month_1.Name = "lbl_Family_birthday_month_1"
        Me.lbl_Family_birthday_month_1.Size = New System.Drawing.Size(16, 20)
        Me.lbl_Family_birthday_month_1.TabIndex = 241
        Me.lbl_Family_birthday_month_1.Text = "月"
        Me.lbl_Family_birthday_month_1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'cmb_Family_relation_1
        '
        Me.cmb_Family_relation_1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmb_Family_relation_1.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cmb_Family_relation_1.Location = New System.Drawing.Point(41, 135)
        Me.cmb_Family_relation_1.Name = "cmb_Family_relation_1"
        Me.cmb_Family_relation_1.Size = New System.Drawing.Size(177, 20)
        Me.cmb_Family_relation_1.TabIndex = 233
        '
        'lbl_Family_birthday_year_1
        '
        Me.lbl_Family_birthday_year_1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_Family_birthday_year_1.Location = New System.Drawing.Point(88, 159)
        Me.lbl_Family_birthday_year_1.Name = "lbl_Family_birthday_year_1"
        Me.lbl_Family_birthday_year_1.Size = New System.Drawing.Size(16, 20)
        Me.lbl_Family_birthday_year_1.TabIndex = 240
        Me.lbl_Family_birthday_year_1.Text = "年"
        Me.lbl_Family_birthday_year_1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'cmb_Family_birthday_year_1
        '
        Me.cmb_Family_birthday_year_1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmb_Family_birthday_year_1.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cmb_Family_birthday_year_1.Items.AddRange(New Object() {"1900", "1901", "1902", "1903", "1904", "1905", "1906", "1907", "1908", "1909", "1910", "1911", "1912", "1913", "1914", "1915", "1916", "1917", "1918", "1919", "1920", "1921", "1922", "1923", "1924", "1925", "1926", "1927", "1928", "1929", "1930", "1931", "1932", "1933", "1934", "1935", "1936", "1937", "1938", "1939", "1940", "1941", "1942", "1943", "1944", "1945", "1946", "1947", "1948", "1949", "1950", "1951", "1952", "1953", "1954", "1955", "1956", "1957", "1958", "1959", "1960", "1961", "1962", "1963", "1964", "1965", "1966", "1967", "1968", "1969", "1970", "1971", "1972", "1973", "1974", "1975", "1976", "1977", "1978", "1979", "1980", "1981", "1982", "1983", "1984", "1985", "1986", "1987", "1988", "1989", "1990", "1991", "1992", "1993", "1994", "1995", "1996", "1997", "1998", "1999", "2000", "2001", "2002", "2003", "2004", "2005", "2006", "2007"})
        Me.cmb_Family_birthday_year_1.Location = New System.Drawing.Point(41, 159)
        Me.cmb_Family_birthday_year_1.Name = "cmb_Family_birthday_year_1"
        Me.cmb_Family_birthday_year_1.Size = New System.Drawing.Size(52, 20)
        Me.cmb_Family_birthday_year_1.TabIndex = 234
        '
        'cmb_Family_birthday_day_1
        '
        Me.cmb_Family_birthday_day_1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmb_Family_birthday_day_1.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cmb_Family_birthday_day_1.Items.AddRange(New Object() {"", "01", "02", "03", "04", "05", "06", "07", "08", "09", "10", "11", "12", "13", "14", "15", "16", "17", "18", "19", "20", "21", "22", "23", "24", "25", "26", "27", "28", "29", "30", "31"})
        Me.cmb_Family_birthday_day_1.Location = New System.Drawing.Point(162, 158)
        Me.cmb_Family_birthday_day_1.Name = "cmb_Family_birthday_day_1"
        Me.cmb_Family_birthday_day_1.Size = New System.Drawing.Size(38, 20)
        Me.cmb_Family_birthday_day_1.TabIndex = 236
        '
        'cmb_Family_birthday_month_1
        '
        Me.cmb_Family_birthday_month_1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmb_Family_birthday_month_1.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cmb_Family_birthday_month_1.Items.AddRange(New Object() {"", "01", "02", "03", "04", "05", "06", "07", "08", "09", "10", "11", "12"})
        Me.cmb_Family_birthday_month_1.Location = New System.Drawing.Point(104, 159)
        Me.cmb_Family_birthday_month_1.Name = "cmb_Family_birthday_month_1"
        Me.cmb_Family_birthday_month_1.Size = New System.Drawing.Size(38, 20)
        Me.cmb_Family_birthday_month_1.TabIndex = 235
        '
        'cmb_Family_Condition2
        '
        Me.cmb_Family_Condition2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmb_Family_Condition2.Enabled = False
        Me.cmb_Family_Condition2.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cmb_Family_Condition2.Items.AddRange(New Object() {"を含む", "を含まない", "である", "でない", "以上", "以下"})
        Me.cmb_Family_Condition2.Location = New System.Drawing.Point(306, 38)
        Me.cmb_Family_Condition2.Name = "cmb_Family_Condition2"
        Me.cmb_Family_Condition2.Size = New System.Drawing.Size(84, 20)
        Me.cmb_Family_Condition2.TabIndex = 21
        '
        'cmb_Family2
        '
        Me.cmb_Family2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmb_Family2.Enabled = False
        Me.cmb_Family2.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cmb_Family2.Items.AddRange(New Object() {"氏名", "カナ", "続柄", "生年月日", "年代", "性別", "同居"})
        Me.cmb_Family2.Location = New System.Drawing.Point(20, 37)
        Me.cmb_Family2.Name = "cmb_Family2"
        Me.cmb_Family2.Size = New System.Drawing.Size(105, 21)
        Me.cmb_Family2.TabIndex = 19
        '
        'cmb_Family_Condition1
        '
        Me.cmb_Family_Condition1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmb_Family_Condition1.Enabled = False
        Me.cmb_Family_Condition1.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cmb_Family_Condition1.Items.AddRange(New Object() {"を含む", "を含まない", "である", "でない", "以上", "以下"})
        Me.cmb_Family_Condition1.Location = New System.Drawing.Point(306, 15)
        Me.cmb_Family_Condition1.Name = "cmb_Family_Condition1"
        Me.cmb_Family_Condition1.Size = New System.Drawing.Size(84, 20)
        Me.cmb_Family_Condition1.TabIndex = 18
        '
        'cmb_Family1
        '
        Me.cmb_Family1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmb_Family1.Enabled = False
        Me.cmb_Family1.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cmb_Family1.Items.AddRange(New Object() {"氏名", "カナ", "続柄", "生年月日", "年代", "性別", "同居"})
        Me.cmb_Family1.Location = New System.Drawing.Point(20, 15)
        Me.cmb_Family1.Name = "cmb_Family1"
        Me.cmb_Family1.Size = New System.Drawing.Size(105, 21)
        Me.cmb_Family1.TabIndex = 16
        '
        'chk_Family2
        '
        Me.chk_Family2.Location = New System.Drawing.Point(4, 36)
        Me.chk_Family2.Name = "chk_Family2"
        Me.chk_Family2.Size = New System.Drawing.Size(16, 21)
        Me.chk_Family2.TabIndex = 5
        '
        'chk_Family1
        '
        Me.chk_Family1.Location = New System.Drawing.Point(4, 13)
        Me.chk_Family1.Name = "chk_Family1"
        Me.chk_Family1.Size = New System.Drawing.Size(16, 21)
        Me.chk_Family1.TabIndex = 4
        '
        'grp_introducer
        '
        Me.grp_introducer.BackColor = System.Drawing.Color.FromArgb(CType(CType(130, Byte), Integer), CType(CType(195, Byte), Integer), CType(CType(240, Byte), Integer))
        Me.grp_introducer.Controls.Add(Me.txt_intr_customer_cd_2)
        Me.grp_introducer.Controls.Add(Me.txt_intr_customer_cd_1)
        Me.grp_introducer.Controls.Add(Me.txt_intr_fax_bottom_2)
        Me.grp_introducer.Controls.Add(Me.txt_intr_fax_middle_2)
        Me.grp_introducer.Controls.Add(Me.txt_intr_fax_top_2)
        Me.grp_introducer.Controls.Add(Me.txt_intr_mobile_bottom_2)
        Me.grp_introducer.Controls.Add(Me.txt_intr_mobile_middle_2)
        Me.grp_introducer.Controls.Add(Me.txt_intr_mobile_top_2)
        Me.grp_introducer.Controls.Add(Me.txt_intr_phone_bottom_2)
        Me.grp_introducer.Controls.Add(Me.txt_intr_phone_middle_2)
        Me.grp_introducer.Controls.Add(Me.txt_intr_phone_top_2)
        Me.grp_introducer.Controls.Add(Me.txt_intr_address2_2)
        Me.grp_introducer.Controls.Add(Me.txt_intr_address1_2)
        Me.grp_introducer.Controls.Add(Me.txt_intr_name_kana_2)
        Me.grp_introducer.Controls.Add(Me.txt_intr_name_2)
        Me.grp_introducer.Controls.Add(Me.txt_intr_zip_bottom_2)
        Me.grp_introducer.Controls.Add(Me.txt_intr_zip_top_2)
        Me.grp_introducer.Controls.Add(Me.lbl_intr_mobile_hihun2_2)
        Me.grp_introducer.Controls.Add(Me.lbl_intr_fax_hihun2_2)
        Me.grp_introducer.Controls.Add(Me.lbl_intr_zip_hihun_2)
        Me.grp_introducer.Controls.Add(Me.lbl_intr_mobile_hihun1_2)
        Me.grp_introducer.Controls.Add(Me.lbl_intr_fax_hihun1_2)
        Me.grp_introducer.Controls.Add(Me.lbl_intr_phone_hihun2_2)
        Me.grp_introducer.Controls.Add(Me.lbl_intr_phone_hihun1_2)
        Me.grp_introducer.Controls.Add(Me.txt_intr_fax_bottom_1)
        Me.grp_introducer.Controls.Add(Me.txt_intr_fax_middle_1)
        Me.grp_introducer.Controls.Add(Me.txt_intr_fax_top_1)
        Me.grp_introducer.Controls.Add(Me.txt_intr_mobile_bottom_1)
        Me.grp_introducer.Controls.Add(Me.txt_intr_mobile_middle_1)
        Me.grp_introducer.Controls.Add(Me.txt_intr_mobile_top_1)
        Me.grp_introducer.Controls.Add(Me.txt_intr_phone_bottom_1)
        Me.grp_introducer.Controls.Add(Me.txt_intr_phone_middle_1)
        Me.grp_introducer.Controls.Add(Me.txt_intr_phone_top_1)
        Me.grp_introducer.Controls.Add(Me.txt_intr_address2_1)
        Me.grp_introducer.Controls.Add(Me.txt_intr_address1_1)
        Me.grp_introducer.Controls.Add(Me.txt_intr_name_kana_1)
        Me.grp_introducer.Controls.Add(Me.txt_intr_name_1)
        Me.grp_introducer.Controls.Add(Me.txt_intr_zip_bottom_1)
        Me.grp_introducer.Controls.Add(Me.txt_intr_zip_top_1)
        Me.grp_introducer.Controls.Add(Me.lbl_intr_mobile_hihun2_1)
        Me.grp_introducer.Controls.Add(Me.lbl_intr_fax_hihun2_1)
        Me.grp_introducer.Controls.Add(Me.lbl_intr_zip_hihun_1)
        Me.grp_introducer.Controls.Add(Me.lbl_intr_mobile_hihun1_1)
        Me.grp_introducer.Controls.Add(Me.lbl_intr_fax_hihun1_1)
        Me.grp_introducer.Controls.Add(Me.lbl_intr_phone_hihun2_1)
        Me.grp_introducer.Controls.Add(Me.lbl_intr_phone_hihun1_1)
        Me.grp_introducer.Controls.Add(Me.chk_introducer2)
        Me.grp_introducer.Controls.Add(Me.chk_introducer1)
        Me.grp_introducer.Controls.Add(Me.cmb_introducer_Condition2)
        Me.grp_introducer.Controls.Add(Me.cmb_introducer2)
        Me.grp_introducer.Controls.Add(Me.cmb_introducer_Condition1)
        Me.grp_introducer.Controls.Add(Me.cmb_introducer1)
        Me.grp_introducer.Location = New System.Drawing.Point(16, 233)
        Me.grp_introducer.Name = "grp_introducer"
        Me.grp_introducer.Size = New System.Drawing.Size(396, 69)
        Me.grp_introducer.TabIndex = 11
        Me.grp_introducer.TabStop = False
        Me.grp_introducer.Text = "紹介者情報"
        '
        'txt_intr_customer_cd_2
        '
        Me.txt_intr_customer_cd_2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt_intr_customer_cd_2.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txt_intr_customer_cd_2.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txt_intr_customer_cd_2.LmitType = SybeRio.LimitTextBox.num_LmitType.NUMERIC
        Me.txt_intr_customer_cd_2.Location = New System.Drawing.Point(213, 72)
        Me.txt_intr_customer_cd_2.MaxLength = 9
        Me.txt_intr_customer_cd_2.Name = "txt_intr_customer_cd_2"
        Me.txt_intr_customer_cd_2.Size = New System.Drawing.Size(177, 19)
        Me.txt_intr_customer_cd_2.TabIndex = 179
        Me.txt_intr_customer_cd_2.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txt_intr_customer_cd_1
        '
        Me.txt_intr_customer_cd_1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt_intr_customer_cd_1.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txt_intr_customer_cd_1.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txt_intr_customer_cd_1.LmitType = SybeRio.LimitTextBox.num_LmitType.NUMERIC
        Me.txt_intr_customer_cd_1.Location = New System.Drawing.Point(11, 73)
        Me.txt_intr_customer_cd_1.MaxLength = 9
        Me.txt_intr_customer_cd_1.Name = "txt_intr_customer_cd_1"
        Me.txt_intr_customer_cd_1.Size = New System.Drawing.Size(177, 19)
        Me.txt_intr_customer_cd_1.TabIndex = 178
        Me.txt_intr_customer_cd_1.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txt_intr_fax_bottom_2
        '
        Me.txt_intr_fax_bottom_2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt_intr_fax_bottom_2.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txt_intr_fax_bottom_2.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txt_intr_fax_bottom_2.LmitType = SybeRio.LimitTextBox.num_LmitType.NUMERIC
        Me.txt_intr_fax_bottom_2.Location = New System.Drawing.Point(335, 254)
        Me.txt_intr_fax_bottom_2.MaxLength = 4
        Me.txt_intr_fax_bottom_2.Name = "txt_intr_fax_bottom_2"
        Me.txt_intr_fax_bottom_2.Size = New System.Drawing.Size(42, 19)
        Me.txt_intr_fax_bottom_2.TabIndex = 170
        Me.txt_intr_fax_bottom_2.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txt_intr_fax_middle_2
        '
        Me.txt_intr_fax_middle_2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt_intr_fax_middle_2.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txt_intr_fax_middle_2.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txt_intr_fax_middle_2.LmitType = SybeRio.LimitTextBox.num_LmitType.NUMERIC
        Me.txt_intr_fax_middle_2.Location = New System.Drawing.Point(274, 254)
        Me.txt_intr_fax_middle_2.MaxLength = 4
        Me.txt_intr_fax_middle_2.Name = "txt_intr_fax_middle_2"
        Me.txt_intr_fax_middle_2.Size = New System.Drawing.Size(42, 19)
        Me.txt_intr_fax_middle_2.TabIndex = 169
        Me.txt_intr_fax_middle_2.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txt_intr_fax_top_2
        '
        Me.txt_intr_fax_top_2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt_intr_fax_top_2.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txt_intr_fax_top_2.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txt_intr_fax_top_2.LmitType = SybeRio.LimitTextBox.num_LmitType.NUMERIC
        Me.txt_intr_fax_top_2.Location = New System.Drawing.Point(213, 254)
        Me.txt_intr_fax_top_2.MaxLength = 5
        Me.txt_intr_fax_top_2.Name = "txt_intr_fax_top_2"
        Me.txt_intr_fax_top_2.Size = New System.Drawing.Size(42, 19)
        Me.txt_intr_fax_top_2.TabIndex = 168
        Me.txt_intr_fax_top_2.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txt_intr_mobile_bottom_2
        '
        Me.txt_intr_mobile_bottom_2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt_intr_mobile_bottom_2.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txt_intr_mobile_bottom_2.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txt_intr_mobile_bottom_2.LmitType = SybeRio.LimitTextBox.num_LmitType.NUMERIC
        Me.txt_intr_mobile_bottom_2.Location = New System.Drawing.Point(335, 232)
        Me.txt_intr_mobile_bottom_2.MaxLength = 4
        Me.txt_intr_mobile_bottom_2.Name = "txt_intr_mobile_bottom_2"
        Me.txt_intr_mobile_bottom_2.Size = New System.Drawing.Size(42, 19)
        Me.txt_intr_mobile_bottom_2.TabIndex = 167
        Me.txt_intr_mobile_bottom_2.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txt_intr_mobile_middle_2
        '
        Me.txt_intr_mobile_middle_2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt_intr_mobile_middle_2.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txt_intr_mobile_middle_2.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txt_intr_mobile_middle_2.LmitType = SybeRio.LimitTextBox.num_LmitType.NUMERIC
        Me.txt_intr_mobile_middle_2.Location = New System.Drawing.Point(274, 232)
        Me.txt_intr_mobile_middle_2.MaxLength = 4
        Me.txt_intr_mobile_middle_2.Name = "txt_intr_mobile_middle_2"
        Me.txt_intr_mobile_middle_2.Size = New System.Drawing.Size(42, 19)
        Me.txt_intr_mobile_middle_2.TabIndex = 166
        Me.txt_intr_mobile_middle_2.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txt_intr_mobile_top_2
        '
        Me.txt_intr_mobile_top_2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt_intr_mobile_top_2.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txt_intr_mobile_top_2.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txt_intr_mobile_top_2.LmitType = SybeRio.LimitTextBox.num_LmitType.NUMERIC
        Me.txt_intr_mobile_top_2.Location = New System.Drawing.Point(213, 232)
        Me.txt_intr_mobile_top_2.MaxLength = 5
        Me.txt_intr_mobile_top_2.Name = "txt_intr_mobile_top_2"
        Me.txt_intr_mobile_top_2.Size = New System.Drawing.Size(42, 19)
        Me.txt_intr_mobile_top_2.TabIndex = 165
        Me.txt_intr_mobile_top_2.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txt_intr_phone_bottom_2
        '
        Me.txt_intr_phone_bottom_2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt_intr_phone_bottom_2.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txt_intr_phone_bottom_2.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txt_intr_phone_bottom_2.LmitType = SybeRio.LimitTextBox.num_LmitType.NUMERIC
        Me.txt_intr_phone_bottom_2.Location = New System.Drawing.Point(335, 208)
        Me.txt_intr_phone_bottom_2.MaxLength = 4
        Me.txt_intr_phone_bottom_2.Name = "txt_intr_phone_bottom_2"
        Me.txt_intr_phone_bottom_2.Size = New System.Drawing.Size(42, 19)
        Me.txt_intr_phone_bottom_2.TabIndex = 164
        Me.txt_intr_phone_bottom_2.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txt_intr_phone_middle_2
        '
        Me.txt_intr_phone_middle_2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt_intr_phone_middle_2.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txt_intr_phone_middle_2.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txt_intr_phone_middle_2.LmitType = SybeRio.LimitTextBox.num_LmitType.NUMERIC
        Me.txt_intr_phone_middle_2.Location = New System.Drawing.Point(274, 208)
        Me.txt_intr_phone_middle_2.MaxLength = 4
        Me.txt_intr_phone_middle_2.Name = "txt_intr_phone_middle_2"
        Me.txt_intr_phone_middle_2.Size = New System.Drawing.Size(42, 19)
        Me.txt_intr_phone_middle_2.TabIndex = 163
        Me.txt_intr_phone_middle_2.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txt_intr_phone_top_2
        '
        Me.txt_intr_phone_top_2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt_intr_phone_top_2.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txt_intr_phone_top_2.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txt_intr_phone_top_2.LmitType = SybeRio.LimitTextBox.num_LmitType.NUMERIC
        Me.txt_intr_phone_top_2.Location = New System.Drawing.Point(213, 208)
        Me.txt_intr_phone_top_2.MaxLength = 5
        Me.txt_intr_phone_top_2.Name = "txt_intr_phone_top_2"
        Me.txt_intr_phone_top_2.Size = New System.Drawing.Size(42, 19)
        Me.txt_intr_phone_top_2.TabIndex = 162
        Me.txt_intr_phone_top_2.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txt_intr_address2_2
        '
        Me.txt_intr_address2_2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt_intr_address2_2.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txt_intr_address2_2.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.txt_intr_address2_2.Location = New System.Drawing.Point(213, 185)
        Me.txt_intr_address2_2.MaxLength = 150
        Me.txt_intr_address2_2.Name = "txt_intr_address2_2"
        Me.txt_intr_address2_2.Size = New System.Drawing.Size(177, 19)
        Me.txt_intr_address2_2.TabIndex = 161
        '
        'txt_intr_address1_2
        '
        Me.txt_intr_address1_2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt_intr_address1_2.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txt_intr_address1_2.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.txt_intr_address1_2.Location = New System.Drawing.Point(213, 162)
        Me.txt_intr_address1_2.MaxLength = 300
        Me.txt_intr_address1_2.Name = "txt_intr_address1_2"
        Me.txt_intr_address1_2.Size = New System.Drawing.Size(177, 19)
        Me.txt_intr_address1_2.TabIndex = 160
        '
        'txt_intr_name_kana_2
        '
        Me.txt_intr_name_kana_2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt_intr_name_kana_2.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txt_intr_name_kana_2.ImeMode = System.Windows.Forms.ImeMode.Katakana
        Me.txt_intr_name_kana_2.LmitType = SybeRio.LimitTextBox.num_LmitType.ZENKAKU_KANA
        Me.txt_intr_name_kana_2.Location = New System.Drawing.Point(213, 116)
        Me.txt_intr_name_kana_2.MaxLength = 40
        Me.txt_intr_name_kana_2.Name = "txt_intr_name_kana_2"
        Me.txt_intr_name_kana_2.Size = New System.Drawing.Size(177, 19)
        Me.txt_intr_name_kana_2.TabIndex = 157
        '
        'txt_intr_name_2
        '
        Me.txt_intr_name_2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt_intr_name_2.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txt_intr_name_2.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.txt_intr_name_2.Location = New System.Drawing.Point(213, 94)
        Me.txt_intr_name_2.MaxLength = 40
        Me.txt_intr_name_2.Name = "txt_intr_name_2"
        Me.txt_intr_name_2.Size = New System.Drawing.Size(177, 19)
        Me.txt_intr_name_2.TabIndex = 156
        '
        'txt_intr_zip_bottom_2
        '
        Me.txt_intr_zip_bottom_2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt_intr_zip_bottom_2.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txt_intr_zip_bottom_2.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txt_intr_zip_bottom_2.LmitType = SybeRio.LimitTextBox.num_LmitType.NUMERIC
        Me.txt_intr_zip_bottom_2.Location = New System.Drawing.Point(279, 139)
        Me.txt_intr_zip_bottom_2.MaxLength = 4
        Me.txt_intr_zip_bottom_2.Name = "txt_intr_zip_bottom_2"
        Me.txt_intr_zip_bottom_2.Size = New System.Drawing.Size(65, 19)
        Me.txt_intr_zip_bottom_2.TabIndex = 159
        Me.txt_intr_zip_bottom_2.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txt_intr_zip_top_2
        '
        Me.txt_intr_zip_top_2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt_intr_zip_top_2.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txt_intr_zip_top_2.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txt_intr_zip_top_2.LmitType = SybeRio.LimitTextBox.num_LmitType.NUMERIC
        Me.txt_intr_zip_top_2.Location = New System.Drawing.Point(213, 139)
        Me.txt_intr_zip_top_2.MaxLength = 3
        Me.txt_intr_zip_top_2.Name = "txt_intr_zip_top_2"
        Me.txt_intr_zip_top_2.Size = New System.Drawing.Size(48, 19)
        Me.txt_intr_zip_top_2.TabIndex = 158
        Me.txt_intr_zip_top_2.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'lbl_intr_mobile_hihun2_2
        '
        Me.lbl_intr_mobile_hihun2_2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_intr_mobile_hihun2_2.Location = New System.Drawing.Point(316, 232)
        Me.lbl_intr_mobile_hihun2_2.Name = "lbl_intr_mobile_hihun2_2"
        Me.lbl_intr_mobile_hihun2_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbl_intr_mobile_hihun2_2.Size = New System.Drawing.Size(19, 19)
        Me.lbl_intr_mobile_hihun2_2.TabIndex = 177
        Me.lbl_intr_mobile_hihun2_2.Text = "-"
        Me.lbl_intr_mobile_hihun2_2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_intr_fax_hihun2_2
        '
        Me.lbl_intr_fax_hihun2_2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_intr_fax_hihun2_2.Location = New System.Drawing.Point(316, 254)
        Me.lbl_intr_fax_hihun2_2.Name = "lbl_intr_fax_hihun2_2"
        Me.lbl_intr_fax_hihun2_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbl_intr_fax_hihun2_2.Size = New System.Drawing.Size(19, 19)
        Me.lbl_intr_fax_hihun2_2.TabIndex = 176
        Me.lbl_intr_fax_hihun2_2.Text = "-"
        Me.lbl_intr_fax_hihun2_2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_intr_zip_hihun_2
        '
        Me.lbl_intr_zip_hihun_2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_intr_zip_hihun_2.Location = New System.Drawing.Point(261, 139)
        Me.lbl_intr_zip_hihun_2.Name = "lbl_intr_zip_hihun_2"
        Me.lbl_intr_zip_hihun_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbl_intr_zip_hihun_2.Size = New System.Drawing.Size(18, 19)
        Me.lbl_intr_zip_hihun_2.TabIndex = 175
        Me.lbl_intr_zip_hihun_2.Text = "-"
        Me.lbl_intr_zip_hihun_2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_intr_mobile_hihun1_2
        '
        Me.lbl_intr_mobile_hihun1_2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_intr_mobile_hihun1_2.Location = New System.Drawing.Point(255, 232)
        Me.lbl_intr_mobile_hihun1_2.Name = "lbl_intr_mobile_hihun1_2"
        Me.lbl_intr_mobile_hihun1_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbl_intr_mobile_hihun1_2.Size = New System.Drawing.Size(19, 19)
        Me.lbl_intr_mobile_hihun1_2.TabIndex = 174
        Me.lbl_intr_mobile_hihun1_2.Text = "-"
        Me.lbl_intr_mobile_hihun1_2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_intr_fax_hihun1_2
        '
        Me.lbl_intr_fax_hihun1_2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_intr_fax_hihun1_2.Location = New System.Drawing.Point(255, 254)
        Me.lbl_intr_fax_hihun1_2.Name = "lbl_intr_fax_hihun1_2"
        Me.lbl_intr_fax_hihun1_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbl_intr_fax_hihun1_2.Size = New System.Drawing.Size(19, 19)
        Me.lbl_intr_fax_hihun1_2.TabIndex = 173
        Me.lbl_intr_fax_hihun1_2.Text = "-"
        Me.lbl_intr_fax_hihun1_2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_intr_phone_hihun2_2
        '
        Me.lbl_intr_phone_hihun2_2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_intr_phone_hihun2_2.Location = New System.Drawing.Point(316, 208)
        Me.lbl_intr_phone_hihun2_2.Name = "lbl_intr_phone_hihun2_2"
        Me.lbl_intr_phone_hihun2_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbl_intr_phone_hihun2_2.Size = New System.Drawing.Size(19, 19)
        Me.lbl_intr_phone_hihun2_2.TabIndex = 172
        Me.lbl_intr_phone_hihun2_2.Text = "-"
        Me.lbl_intr_phone_hihun2_2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_intr_phone_hihun1_2
        '
        Me.lbl_intr_phone_hihun1_2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_intr_phone_hihun1_2.Location = New System.Drawing.Point(255, 208)
        Me.lbl_intr_phone_hihun1_2.Name = "lbl_intr_phone_hihun1_2"
        Me.lbl_intr_phone_hihun1_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbl_intr_phone_hihun1_2.Size = New System.Drawing.Size(19, 19)
        Me.lbl_intr_phone_hihun1_2.TabIndex = 171
        Me.lbl_intr_phone_hihun1_2.Text = "-"
        Me.lbl_intr_phone_hihun1_2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txt_intr_fax_bottom_1
        '
        Me.txt_intr_fax_bottom_1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt_intr_fax_bottom_1.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txt_intr_fax_bottom_1.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txt_intr_fax_bottom_1.LmitType = SybeRio.LimitTextBox.num_LmitType.NUMERIC
        Me.txt_intr_fax_bottom_1.Location = New System.Drawing.Point(133, 257)
        Me.txt_intr_fax_bottom_1.MaxLength = 4
        Me.txt_intr_fax_bottom_1.Name = "txt_intr_fax_bottom_1"
        Me.txt_intr_fax_bottom_1.Size = New System.Drawing.Size(42, 19)
        Me.txt_intr_fax_bottom_1.TabIndex = 148
        Me.txt_intr_fax_bottom_1.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txt_intr_fax_middle_1
        '
        Me.txt_intr_fax_middle_1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt_intr_fax_middle_1.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txt_intr_fax_middle_1.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txt_intr_fax_middle_1.LmitType = SybeRio.LimitTextBox.num_LmitType.NUMERIC
        Me.txt_intr_fax_middle_1.Location = New System.Drawing.Point(72, 257)
        Me.txt_intr_fax_middle_1.MaxLength = 4
        Me.txt_intr_fax_middle_1.Name = "txt_intr_fax_middle_1"
        Me.txt_intr_fax_middle_1.Size = New System.Drawing.Size(42, 19)
        Me.txt_intr_fax_middle_1.TabIndex = 147
        Me.txt_intr_fax_middle_1.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txt_intr_fax_top_1
        '
        Me.txt_intr_fax_top_1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt_intr_fax_top_1.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txt_intr_fax_top_1.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txt_intr_fax_top_1.LmitType = SybeRio.LimitTextBox.num_LmitType.NUMERIC
        Me.txt_intr_fax_top_1.Location = New System.Drawing.Point(11, 257)
        Me.txt_intr_fax_top_1.MaxLength = 5
        Me.txt_intr_fax_top_1.Name = "txt_intr_fax_top_1"
        Me.txt_intr_fax_top_1.Size = New System.Drawing.Size(42, 19)
        Me.txt_intr_fax_top_1.TabIndex = 146
        Me.txt_intr_fax_top_1.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txt_intr_mobile_bottom_1
        '
        Me.txt_intr_mobile_bottom_1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt_intr_mobile_bottom_1.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txt_intr_mobile_bottom_1.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txt_intr_mobile_bottom_1.LmitType = SybeRio.LimitTextBox.num_LmitType.NUMERIC
        Me.txt_intr_mobile_bottom_1.Location = New System.Drawing.Point(133, 235)
        Me.txt_intr_mobile_bottom_1.MaxLength = 4
        Me.txt_intr_mobile_bottom_1.Name = "txt_intr_mobile_bottom_1"
        Me.txt_intr_mobile_bottom_1.Size = New System.Drawing.Size(42, 19)
        Me.txt_intr_mobile_bottom_1.TabIndex = 145
        Me.txt_intr_mobile_bottom_1.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txt_intr_mobile_middle_1
        '
        Me.txt_intr_mobile_middle_1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt_intr_mobile_middle_1.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txt_intr_mobile_middle_1.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txt_intr_mobile_middle_1.LmitType = SybeRio.LimitTextBox.num_LmitType.NUMERIC
        Me.txt_intr_mobile_middle_1.Location = New System.Drawing.Point(72, 235)
        Me.txt_intr_mobile_middle_1.MaxLength = 4
        Me.txt_intr_mobile_middle_1.Name = "txt_intr_mobile_middle_1"
        Me.txt_intr_mobile_middle_1.Size = New System.Drawing.Size(42, 19)
        Me.txt_intr_mobile_middle_1.TabIndex = 144
        Me.txt_intr_mobile_middle_1.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txt_intr_mobile_top_1
        '
        Me.txt_intr_mobile_top_1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt_intr_mobile_top_1.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txt_intr_mobile_top_1.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txt_intr_mobile_top_1.LmitType = SybeRio.LimitTextBox.num_LmitType.NUMERIC
        Me.txt_intr_mobile_top_1.Location = New System.Drawing.Point(11, 235)
        Me.txt_intr_mobile_top_1.MaxLength = 5
        Me.txt_intr_mobile_top_1.Name = "txt_intr_mobile_top_1"
        Me.txt_intr_mobile_top_1.Size = New System.Drawing.Size(42, 19)
        Me.txt_intr_mobile_top_1.TabIndex = 143
        Me.txt_intr_mobile_top_1.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txt_intr_phone_bottom_1
        '
        Me.txt_intr_phone_bottom_1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt_intr_phone_bottom_1.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txt_intr_phone_bottom_1.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txt_intr_phone_bottom_1.LmitType = SybeRio.LimitTextBox.num_LmitType.NUMERIC
        Me.txt_intr_phone_bottom_1.Location = New System.Drawing.Point(133, 210)
        Me.txt_intr_phone_bottom_1.MaxLength = 4
        Me.txt_intr_phone_bottom_1.Name = "txt_intr_phone_bottom_1"
        Me.txt_intr_phone_bottom_1.Size = New System.Drawing.Size(42, 19)
        Me.txt_intr_phone_bottom_1.TabIndex = 142
        Me.txt_intr_phone_bottom_1.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txt_intr_phone_middle_1
        '
        Me.txt_intr_phone_middle_1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt_intr_phone_middle_1.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txt_intr_phone_middle_1.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txt_intr_phone_middle_1.LmitType = SybeRio.LimitTextBox.num_LmitType.NUMERIC
        Me.txt_intr_phone_middle_1.Location = New System.Drawing.Point(72, 210)
        Me.txt_intr_phone_middle_1.MaxLength = 4
        Me.txt_intr_phone_middle_1.Name = "txt_intr_phone_middle_1"
        Me.txt_intr_phone_middle_1.Size = New System.Drawing.Size(42, 19)
        Me.txt_intr_phone_middle_1.TabIndex = 141
        Me.txt_intr_phone_middle_1.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txt_intr_phone_top_1
        '
        Me.txt_intr_phone_top_1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt_intr_phone_top_1.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txt_intr_phone_top_1.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txt_intr_phone_top_1.LmitType = SybeRio.LimitTextBox.num_LmitType.NUMERIC
        Me.txt_intr_phone_top_1.Location = New System.Drawing.Point(11, 210)
        Me.txt_intr_phone_top_1.MaxLength = 5
        Me.txt_intr_phone_top_1.Name = "txt_intr_phone_top_1"
        Me.txt_intr_phone_top_1.Size = New System.Drawing.Size(42, 19)
        Me.txt_intr_phone_top_1.TabIndex = 140
        Me.txt_intr_phone_top_1.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txt_intr_address2_1
        '
        Me.txt_intr_address2_1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt_intr_address2_1.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txt_intr_address2_1.ImeMode = System.Windows.Forms.ImeMode.Hiragana
    End Sub

End Class
