Partial Class frm_search_condition
    Inherits System.Windows.Forms.Form

    '''' <summary>
    '''' Windows フォーム デザイナで必要です。
    '''' </summary>
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart2()
        '
        'btn_Family_1
        '
        Me.btn_Family_1.Name = "btn_Family_1"
        Me.btn_Family_1.Size = New System.Drawing.Size(61, 24)
        Me.btn_Family_1.TabIndex = 300
        Me.btn_Family_1.Text = "日付指定"
        Me.btn_Family_1.UseVisualStyleBackColor = True
        Me.btn_Family_1.Visible = False
        '
        'txt_Family_birthday_1
        '
        Me.txt_Family_birthday_1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt_Family_birthday_1.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txt_Family_birthday_1.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.txt_Family_birthday_1.Location = New System.Drawing.Point(224, 95)
        Me.txt_Family_birthday_1.MaxLength = 40
        Me.txt_Family_birthday_1.Name = "txt_Family_birthday_1"
        Me.txt_Family_birthday_1.ReadOnly = True
        Me.txt_Family_birthday_1.Size = New System.Drawing.Size(208, 19)
        Me.txt_Family_birthday_1.TabIndex = 299
        Me.txt_Family_birthday_1.Visible = False
        '
        'cmb_Condition12
        '
        Me.cmb_Condition12.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmb_Condition12.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cmb_Condition12.Items.AddRange(New Object() {"に等しい", "に等しくない", "以前", "以降"})
        Me.cmb_Condition12.Location = New System.Drawing.Point(363, 75)
        Me.cmb_Condition12.Name = "cmb_Condition12"
        Me.cmb_Condition12.Size = New System.Drawing.Size(84, 20)
        Me.cmb_Condition12.TabIndex = 298
        '
        'cmb_Condition11
        '
        Me.cmb_Condition11.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmb_Condition11.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cmb_Condition11.Items.AddRange(New Object() {"に等しい", "に等しくない", "以前", "以降"})
        Me.cmb_Condition11.Location = New System.Drawing.Point(363, 53)
        Me.cmb_Condition11.Name = "cmb_Condition11"
        Me.cmb_Condition11.Size = New System.Drawing.Size(84, 20)
        Me.cmb_Condition11.TabIndex = 297
        '
        'cmb_day_12
        '
        Me.cmb_day_12.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmb_day_12.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cmb_day_12.Items.AddRange(New Object() {"", "01", "02", "03", "04", "05", "06", "07", "08", "09", "10", "11", "12", "13", "14", "15", "16", "17", "18", "19", "20", "21", "22", "23", "24", "25", "26", "27", "28", "29", "30", "31"})
        Me.cmb_day_12.Location = New System.Drawing.Point(322, 74)
        Me.cmb_day_12.Name = "cmb_day_12"
        Me.cmb_day_12.Size = New System.Drawing.Size(35, 20)
        Me.cmb_day_12.TabIndex = 296
        Me.cmb_day_12.Visible = False
        '
        'cmb_month_12
        '
        Me.cmb_month_12.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmb_month_12.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cmb_month_12.Items.AddRange(New Object() {"", "01", "02", "03", "04", "05", "06", "07", "08", "09", "10", "11", "12"})
        Me.cmb_month_12.Location = New System.Drawing.Point(279, 74)
        Me.cmb_month_12.Name = "cmb_month_12"
        Me.cmb_month_12.Size = New System.Drawing.Size(38, 20)
        Me.cmb_month_12.TabIndex = 295
        Me.cmb_month_12.Visible = False
        '
        'cmb_year_12
        '
        Me.cmb_year_12.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmb_year_12.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cmb_year_12.Items.AddRange(New Object() {"", "1900", "1901", "1902", "1903", "1904", "1905", "1906", "1907", "1908", "1909", "1910", "1911", "1912", "1913", "1914", "1915", "1916", "1917", "1918", "1919", "1920", "1921", "1922", "1923", "1924", "1925", "1926", "1927", "1928", "1929", "1930", "1931", "1932", "1933", "1934", "1935", "1936", "1937", "1938", "1939", "1940", "1941", "1942", "1943", "1944", "1945", "1946", "1947", "1948", "1949", "1950", "1951", "1952", "1953", "1954", "1955", "1956", "1957", "1958", "1959", "1960", "1961", "1962", "1963", "1964", "1965", "1966", "1967", "1968", "1969", "1970", "1971", "1972", "1973", "1974", "1975", "1976", "1977", "1978", "1979", "1980", "1981", "1982", "1983", "1984", "1985", "1986", "1987", "1988", "1989", "1990", "1991", "1992", "1993", "1994", "1995", "1996", "1997", "1998", "1999", "2000", "2001", "2002", "2003", "2004", "2005", "2006", "2007"})
        Me.cmb_year_12.Location = New System.Drawing.Point(225, 74)
        Me.cmb_year_12.Name = "cmb_year_12"
        Me.cmb_year_12.Size = New System.Drawing.Size(51, 20)
        Me.cmb_year_12.TabIndex = 294
        Me.cmb_year_12.Visible = False
        '
        'cmb_day_11
        '
        Me.cmb_day_11.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmb_day_11.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cmb_day_11.Items.AddRange(New Object() {"", "01", "02", "03", "04", "05", "06", "07", "08", "09", "10", "11", "12", "13", "14", "15", "16", "17", "18", "19", "20", "21", "22", "23", "24", "25", "26", "27", "28", "29", "30", "31"})
        Me.cmb_day_11.Location = New System.Drawing.Point(322, 53)
        Me.cmb_day_11.Name = "cmb_day_11"
        Me.cmb_day_11.Size = New System.Drawing.Size(35, 20)
        Me.cmb_day_11.TabIndex = 293
        Me.cmb_day_11.Visible = False
        '
        'cmb_month_11
        '
        Me.cmb_month_11.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmb_month_11.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cmb_month_11.Items.AddRange(New Object() {"", "01", "02", "03", "04", "05", "06", "07", "08", "09", "10", "11", "12"})
        Me.cmb_month_11.Location = New System.Drawing.Point(279, 53)
        Me.cmb_month_11.Name = "cmb_month_11"
        Me.cmb_month_11.Size = New System.Drawing.Size(38, 20)
        Me.cmb_month_11.TabIndex = 292
        Me.cmb_month_11.Visible = False
        '
        'cmb_year_11
        '
        Me.cmb_year_11.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmb_year_11.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cmb_year_11.Items.AddRange(New Object() {"", "1900", "1901", "1902", "1903", "1904", "1905", "1906", "1907", "1908", "1909", "1910", "1911", "1912", "1913", "1914", "1915", "1916", "1917", "1918", "1919", "1920", "1921", "1922", "1923", "1924", "1925", "1926", "1927", "1928", "1929", "1930", "1931", "1932", "1933", "1934", "1935", "1936", "1937", "1938", "1939", "1940", "1941", "1942", "1943", "1944", "1945", "1946", "1947", "1948", "1949", "1950", "1951", "1952", "1953", "1954", "1955", "1956", "1957", "1958", "1959", "1960", "1961", "1962", "1963", "1964", "1965", "1966", "1967", "1968", "1969", "1970", "1971", "1972", "1973", "1974", "1975", "1976", "1977", "1978", "1979", "1980", "1981", "1982", "1983", "1984", "1985", "1986", "1987", "1988", "1989", "1990", "1991", "1992", "1993", "1994", "1995", "1996", "1997", "1998", "1999", "2000", "2001", "2002", "2003", "2004", "2005", "2006", "2007"})
        Me.cmb_year_11.Location = New System.Drawing.Point(225, 53)
        Me.cmb_year_11.Name = "cmb_year_11"
        Me.cmb_year_11.Size = New System.Drawing.Size(51, 20)
        Me.cmb_year_11.TabIndex = 291
        Me.cmb_year_11.Visible = False
        '
        'btn_family_search
        '
        Me.btn_family_search.Enabled = False
        Me.btn_family_search.Location = New System.Drawing.Point(396, 13)
        Me.btn_family_search.Name = "btn_family_search"
        Me.btn_family_search.Size = New System.Drawing.Size(52, 24)
        Me.btn_family_search.TabIndex = 280
        Me.btn_family_search.Text = "検索"
        Me.btn_family_search.UseVisualStyleBackColor = True
        '
        'txt_Family_name_kana_1
        '
        Me.txt_Family_name_kana_1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt_Family_name_kana_1.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txt_Family_name_kana_1.ImeMode = System.Windows.Forms.ImeMode.Katakana
        Me.txt_Family_name_kana_1.LmitType = LimitTextBox.num_LmitType.ZENKAKU_KANA
        Me.txt_Family_name_kana_1.Location = New System.Drawing.Point(20, 75)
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
        Me.cmb_Family_living_1.Location = New System.Drawing.Point(20, 191)
        Me.cmb_Family_living_1.Name = "cmb_Family_living_1"
        Me.cmb_Family_living_1.Size = New System.Drawing.Size(84, 20)
        Me.cmb_Family_living_1.TabIndex = 239
        '
        'cmb_Family_sex_1
        '
        Me.cmb_Family_sex_1.BackColor = System.Drawing.SystemColors.Window
        Me.cmb_Family_sex_1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmb_Family_sex_1.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cmb_Family_sex_1.Location = New System.Drawing.Point(20, 167)
        Me.cmb_Family_sex_1.Name = "cmb_Family_sex_1"
        Me.cmb_Family_sex_1.Size = New System.Drawing.Size(84, 20)
        Me.cmb_Family_sex_1.TabIndex = 238
        '
        'txt_Family_name_1
        '
        Me.txt_Family_name_1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt_Family_name_1.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txt_Family_name_1.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.txt_Family_name_1.Location = New System.Drawing.Point(20, 53)
        Me.txt_Family_name_1.MaxLength = 40
        Me.txt_Family_name_1.Name = "txt_Family_name_1"
        Me.txt_Family_name_1.Size = New System.Drawing.Size(177, 19)
        Me.txt_Family_name_1.TabIndex = 231
        '
        'lbl_Family_birthday_day_1
        '
        Me.lbl_Family_birthday_day_1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_Family_birthday_day_1.Location = New System.Drawing.Point(181, 121)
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
        Me.cmb_Family_generation_1.Location = New System.Drawing.Point(20, 144)
        Me.cmb_Family_generation_1.Name = "cmb_Family_generation_1"
        Me.cmb_Family_generation_1.Size = New System.Drawing.Size(84, 20)
        Me.cmb_Family_generation_1.TabIndex = 237
        '
        'lbl_Family_birthday_month_1
        '
        Me.lbl_Family_birthday_month_1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_Family_birthday_month_1.Location = New System.Drawing.Point(124, 121)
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
        Me.cmb_Family_relation_1.Location = New System.Drawing.Point(20, 97)
        Me.cmb_Family_relation_1.Name = "cmb_Family_relation_1"
        Me.cmb_Family_relation_1.Size = New System.Drawing.Size(177, 20)
        Me.cmb_Family_relation_1.TabIndex = 233
        '
        'lbl_Family_birthday_year_1
        '
        Me.lbl_Family_birthday_year_1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_Family_birthday_year_1.Location = New System.Drawing.Point(67, 121)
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
        Me.cmb_Family_birthday_year_1.Location = New System.Drawing.Point(20, 121)
        Me.cmb_Family_birthday_year_1.Name = "cmb_Family_birthday_year_1"
        Me.cmb_Family_birthday_year_1.Size = New System.Drawing.Size(52, 20)
        Me.cmb_Family_birthday_year_1.TabIndex = 234
        '
        'cmb_Family_birthday_day_1
        '
        Me.cmb_Family_birthday_day_1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmb_Family_birthday_day_1.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cmb_Family_birthday_day_1.Items.AddRange(New Object() {"", "01", "02", "03", "04", "05", "06", "07", "08", "09", "10", "11", "12", "13", "14", "15", "16", "17", "18", "19", "20", "21", "22", "23", "24", "25", "26", "27", "28", "29", "30", "31"})
        Me.cmb_Family_birthday_day_1.Location = New System.Drawing.Point(141, 120)
        Me.cmb_Family_birthday_day_1.Name = "cmb_Family_birthday_day_1"
        Me.cmb_Family_birthday_day_1.Size = New System.Drawing.Size(38, 20)
        Me.cmb_Family_birthday_day_1.TabIndex = 236
        '
        'cmb_Family_birthday_month_1
        '
        Me.cmb_Family_birthday_month_1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmb_Family_birthday_month_1.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cmb_Family_birthday_month_1.Items.AddRange(New Object() {"", "01", "02", "03", "04", "05", "06", "07", "08", "09", "10", "11", "12"})
        Me.cmb_Family_birthday_month_1.Location = New System.Drawing.Point(83, 121)
        Me.cmb_Family_birthday_month_1.Name = "cmb_Family_birthday_month_1"
        Me.cmb_Family_birthday_month_1.Size = New System.Drawing.Size(38, 20)
        Me.cmb_Family_birthday_month_1.TabIndex = 235
        '
        'cmb_Family_Condition1
        '
        Me.cmb_Family_Condition1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmb_Family_Condition1.Enabled = False
        Me.cmb_Family_Condition1.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cmb_Family_Condition1.Items.AddRange(New Object() {"を含む", "を含まない", "に等しい", "に等しくない", "以上", "以下"})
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
        'chk_Family1
        '
        Me.chk_Family1.Location = New System.Drawing.Point(4, 13)
        Me.chk_Family1.Name = "chk_Family1"
        Me.chk_Family1.Size = New System.Drawing.Size(16, 21)
        Me.chk_Family1.TabIndex = 4
        Me.chk_Family1.Visible = False
        '
        'grp_introducer
        '
        Me.grp_introducer.BackColor = System.Drawing.Color.FromArgb(CType(CType(130, Byte), Integer), CType(CType(195, Byte), Integer), CType(CType(240, Byte), Integer))
        Me.grp_introducer.Controls.Add(Me.btn_introducer_search)
        Me.grp_introducer.Controls.Add(Me.txt_intr_customer_cd_1)
        Me.grp_introducer.Controls.Add(Me.txt_intr_fax_top_1)
        Me.grp_introducer.Controls.Add(Me.txt_intr_mobile_top_1)
        Me.grp_introducer.Controls.Add(Me.txt_intr_phone_top_1)
        Me.grp_introducer.Controls.Add(Me.txt_intr_address2_1)
        Me.grp_introducer.Controls.Add(Me.txt_intr_address1_1)
        Me.grp_introducer.Controls.Add(Me.txt_intr_name_kana_1)
        Me.grp_introducer.Controls.Add(Me.txt_intr_name_1)
        Me.grp_introducer.Controls.Add(Me.txt_intr_zip_top_1)
        Me.grp_introducer.Controls.Add(Me.chk_introducer1)
        Me.grp_introducer.Controls.Add(Me.cmb_introducer_Condition1)
        Me.grp_introducer.Controls.Add(Me.cmb_introducer1)
        Me.grp_introducer.Location = New System.Drawing.Point(8, 154)
        Me.grp_introducer.Name = "grp_introducer"
        Me.grp_introducer.Size = New System.Drawing.Size(453, 42)
        Me.grp_introducer.TabIndex = 11
        Me.grp_introducer.TabStop = False
        Me.grp_introducer.Text = "紹介者情報"
        '
        'btn_introducer_search
        '
        Me.btn_introducer_search.Enabled = False
        Me.btn_introducer_search.Location = New System.Drawing.Point(396, 13)
        Me.btn_introducer_search.Name = "btn_introducer_search"
        Me.btn_introducer_search.Size = New System.Drawing.Size(52, 24)
        Me.btn_introducer_search.TabIndex = 281
        Me.btn_introducer_search.Text = "検索"
        Me.btn_introducer_search.UseVisualStyleBackColor = True
        '
        'txt_intr_customer_cd_1
        '
        Me.txt_intr_customer_cd_1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt_intr_customer_cd_1.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txt_intr_customer_cd_1.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txt_intr_customer_cd_1.LmitType = LimitTextBox.num_LmitType.NUMERIC
        Me.txt_intr_customer_cd_1.Location = New System.Drawing.Point(11, 73)
        Me.txt_intr_customer_cd_1.MaxLength = 9
        Me.txt_intr_customer_cd_1.Name = "txt_intr_customer_cd_1"
        Me.txt_intr_customer_cd_1.Size = New System.Drawing.Size(177, 19)
        Me.txt_intr_customer_cd_1.TabIndex = 178
        Me.txt_intr_customer_cd_1.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txt_intr_fax_top_1
        '
        Me.txt_intr_fax_top_1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt_intr_fax_top_1.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txt_intr_fax_top_1.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txt_intr_fax_top_1.LmitType = LimitTextBox.num_LmitType.FAX
        Me.txt_intr_fax_top_1.Location = New System.Drawing.Point(11, 257)
        Me.txt_intr_fax_top_1.MaxLength = 15
        Me.txt_intr_fax_top_1.Name = "txt_intr_fax_top_1"
        Me.txt_intr_fax_top_1.Size = New System.Drawing.Size(177, 19)
        Me.txt_intr_fax_top_1.TabIndex = 146
        '
        'txt_intr_mobile_top_1
        '
        Me.txt_intr_mobile_top_1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt_intr_mobile_top_1.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txt_intr_mobile_top_1.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txt_intr_mobile_top_1.LmitType = LimitTextBox.num_LmitType.PHONE
        Me.txt_intr_mobile_top_1.Location = New System.Drawing.Point(11, 235)
        Me.txt_intr_mobile_top_1.MaxLength = 15
        Me.txt_intr_mobile_top_1.Name = "txt_intr_mobile_top_1"
        Me.txt_intr_mobile_top_1.Size = New System.Drawing.Size(177, 19)
        Me.txt_intr_mobile_top_1.TabIndex = 143
        '
        'txt_intr_phone_top_1
        '
        Me.txt_intr_phone_top_1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt_intr_phone_top_1.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txt_intr_phone_top_1.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txt_intr_phone_top_1.LmitType = LimitTextBox.num_LmitType.PHONE
        Me.txt_intr_phone_top_1.Location = New System.Drawing.Point(11, 210)
        Me.txt_intr_phone_top_1.MaxLength = 15
        Me.txt_intr_phone_top_1.Name = "txt_intr_phone_top_1"
        Me.txt_intr_phone_top_1.Size = New System.Drawing.Size(177, 19)
        Me.txt_intr_phone_top_1.TabIndex = 140
        '
        'txt_intr_address2_1
        '
        Me.txt_intr_address2_1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt_intr_address2_1.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txt_intr_address2_1.ImeMode = System.Windows.Forms.ImeMode.Hiragana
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
        'txt_intr_zip_top_1
        '
        Me.txt_intr_zip_top_1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt_intr_zip_top_1.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txt_intr_zip_top_1.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txt_intr_zip_top_1.LmitType = LimitTextBox.num_LmitType.ZIP
        Me.txt_intr_zip_top_1.Location = New System.Drawing.Point(11, 142)
        Me.txt_intr_zip_top_1.MaxLength = 8
        Me.txt_intr_zip_top_1.Name = "txt_intr_zip_top_1"
        Me.txt_intr_zip_top_1.Size = New System.Drawing.Size(177, 19)
        Me.txt_intr_zip_top_1.TabIndex = 136
        '
        'chk_introducer1
        '
        Me.chk_introducer1.Location = New System.Drawing.Point(4, 15)
        Me.chk_introducer1.Name = "chk_introducer1"
        Me.chk_introducer1.Size = New System.Drawing.Size(16, 21)
        Me.chk_introducer1.TabIndex = 22
        Me.chk_introducer1.Visible = False
        '
        'cmb_introducer_Condition1
        '
        Me.cmb_introducer_Condition1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmb_introducer_Condition1.Enabled = False
        Me.cmb_introducer_Condition1.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cmb_introducer_Condition1.Items.AddRange(New Object() {"を含む", "を含まない", "に等しい", "に等しくない", "以上", "以下"})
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
        'txt_SearchCondition
        '
        Me.txt_SearchCondition.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.txt_SearchCondition.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt_SearchCondition.Location = New System.Drawing.Point(28, 512)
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
        Me.grp_history.Controls.Add(Me.btn_History_1)
        Me.grp_history.Controls.Add(Me.txt_history_birthday_1)
        Me.grp_history.Controls.Add(Me.cmb_Condition22)
        Me.grp_history.Controls.Add(Me.cmb_Condition21)
        Me.grp_history.Controls.Add(Me.cmb_day_22)
        Me.grp_history.Controls.Add(Me.cmb_month_22)
        Me.grp_history.Controls.Add(Me.cmb_year_22)
        Me.grp_history.Controls.Add(Me.cmb_day_21)
        Me.grp_history.Controls.Add(Me.cmb_month_21)
        Me.grp_history.Controls.Add(Me.cmb_year_21)
        Me.grp_history.Controls.Add(Me.btn_history_search)
        Me.grp_history.Controls.Add(Me.cmb_history_salesman_1)
        Me.grp_history.Controls.Add(Me.lbl_history_day_1)
        Me.grp_history.Controls.Add(Me.lbl_history_month_1)
        Me.grp_history.Controls.Add(Me.lbl_history_year_1)
        Me.grp_history.Controls.Add(Me.cmb_history_day_1)
        Me.grp_history.Controls.Add(Me.cmb_history_month_1)
        Me.grp_history.Controls.Add(Me.cmb_history_year_1)
        Me.grp_history.Controls.Add(Me.cmb_histoy_kind_1)
        Me.grp_history.Controls.Add(Me.txt_history_subject_1)
        Me.grp_history.Controls.Add(Me.cmb_history_Condition1)
        Me.grp_history.Controls.Add(Me.cmb_history1)
        Me.grp_history.Controls.Add(Me.chk_history1)
        Me.grp_history.Location = New System.Drawing.Point(8, 204)
        Me.grp_history.Name = "grp_history"
        Me.grp_history.Size = New System.Drawing.Size(453, 42)
        Me.grp_history.TabIndex = 17
        Me.grp_history.TabStop = False
        Me.grp_history.Text = "履歴情報"
        '
        'btn_History_1
        '
        Me.btn_History_1.Location = New System.Drawing.Point(160, 93)
        Me.btn_History_1.Name = "btn_History_1"
        Me.btn_History_1.Size = New System.Drawing.Size(61, 24)
        Me.btn_History_1.TabIndex = 309
        Me.btn_History_1.Text = "日付指定"
        Me.btn_History_1.UseVisualStyleBackColor = True
        Me.btn_History_1.Visible = False
        '
        'txt_history_birthday_1
        '
        Me.txt_history_birthday_1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt_history_birthday_1.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txt_history_birthday_1.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.txt_history_birthday_1.Location = New System.Drawing.Point(211, 132)
        Me.txt_history_birthday_1.MaxLength = 40
        Me.txt_history_birthday_1.Name = "txt_history_birthday_1"
        Me.txt_history_birthday_1.ReadOnly = True
        Me.txt_history_birthday_1.Size = New System.Drawing.Size(208, 19)
        Me.txt_history_birthday_1.TabIndex = 308
        Me.txt_history_birthday_1.Visible = False
        '
        'cmb_Condition22
        '
        Me.cmb_Condition22.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmb_Condition22.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cmb_Condition22.Items.AddRange(New Object() {"に等しい", "に等しくない", "以前", "以降"})
        Me.cmb_Condition22.Location = New System.Drawing.Point(350, 112)
        Me.cmb_Condition22.Name = "cmb_Condition22"
        Me.cmb_Condition22.Size = New System.Drawing.Size(84, 20)
        Me.cmb_Condition22.TabIndex = 307
        '
        'cmb_Condition21
        '
        Me.cmb_Condition21.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmb_Condition21.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cmb_Condition21.Items.AddRange(New Object() {"に等しい", "に等しくない", "以前", "以降"})
        Me.cmb_Condition21.Location = New System.Drawing.Point(350, 90)
        Me.cmb_Condition21.Name = "cmb_Condition21"
        Me.cmb_Condition21.Size = New System.Drawing.Size(84, 20)
        Me.cmb_Condition21.TabIndex = 306
        '
        'cmb_day_22
        '
        Me.cmb_day_22.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmb_day_22.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cmb_day_22.Items.AddRange(New Object() {"", "01", "02", "03", "04", "05", "06", "07", "08", "09", "10", "11", "12", "13", "14", "15", "16", "17", "18", "19", "20", "21", "22", "23", "24", "25", "26", "27", "28", "29", "30", "31"})
        Me.cmb_day_22.Location = New System.Drawing.Point(309, 111)
        Me.cmb_day_22.Name = "cmb_day_22"
        Me.cmb_day_22.Size = New System.Drawing.Size(35, 20)
        Me.cmb_day_22.TabIndex = 305
        Me.cmb_day_22.Visible = False
        '
        'cmb_month_22
        '
        Me.cmb_month_22.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmb_month_22.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cmb_month_22.Items.AddRange(New Object() {"", "01", "02", "03", "04", "05", "06", "07", "08", "09", "10", "11", "12"})
        Me.cmb_month_22.Location = New System.Drawing.Point(266, 111)
        Me.cmb_month_22.Name = "cmb_month_22"
        Me.cmb_month_22.Size = New System.Drawing.Size(38, 20)
        Me.cmb_month_22.TabIndex = 304
        Me.cmb_month_22.Visible = False
        '
        'cmb_year_22
        '
        Me.cmb_year_22.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmb_year_22.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cmb_year_22.Items.AddRange(New Object() {"", "1900", "1901", "1902", "1903", "1904", "1905", "1906", "1907", "1908", "1909", "1910", "1911", "1912", "1913", "1914", "1915", "1916", "1917", "1918", "1919", "1920", "1921", "1922", "1923", "1924", "1925", "1926", "1927", "1928", "1929", "1930", "1931", "1932", "1933", "1934", "1935", "1936", "1937", "1938", "1939", "1940", "1941", "1942", "1943", "1944", "1945", "1946", "1947", "1948", "1949", "1950", "1951", "1952", "1953", "1954", "1955", "1956", "1957", "1958", "1959", "1960", "1961", "1962", "1963", "1964", "1965", "1966", "1967", "1968", "1969", "1970", "1971", "1972", "1973", "1974", "1975", "1976", "1977", "1978", "1979", "1980", "1981", "1982", "1983", "1984", "1985", "1986", "1987", "1988", "1989", "1990", "1991", "1992", "1993", "1994", "1995", "1996", "1997", "1998", "1999", "2000", "2001", "2002", "2003", "2004", "2005", "2006", "2007"})
        Me.cmb_year_22.Location = New System.Drawing.Point(212, 111)
        Me.cmb_year_22.Name = "cmb_year_22"
        Me.cmb_year_22.Size = New System.Drawing.Size(51, 20)
        Me.cmb_year_22.TabIndex = 303
        Me.cmb_year_22.Visible = False
        '
        'cmb_day_21
        '
        Me.cmb_day_21.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmb_day_21.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cmb_day_21.Items.AddRange(New Object() {"", "01", "02", "03", "04", "05", "06", "07", "08", "09", "10", "11", "12", "13", "14", "15", "16", "17", "18", "19", "20", "21", "22", "23", "24", "25", "26", "27", "28", "29", "30", "31"})
        Me.cmb_day_21.Location = New System.Drawing.Point(309, 90)
        Me.cmb_day_21.Name = "cmb_day_21"
        Me.cmb_day_21.Size = New System.Drawing.Size(35, 20)
        Me.cmb_day_21.TabIndex = 302
        Me.cmb_day_21.Visible = False
        '
        'cmb_month_21
        '
        Me.cmb_month_21.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmb_month_21.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cmb_month_21.Items.AddRange(New Object() {"", "01", "02", "03", "04", "05", "06", "07", "08", "09", "10", "11", "12"})
        Me.cmb_month_21.Location = New System.Drawing.Point(266, 90)
        Me.cmb_month_21.Name = "cmb_month_21"
        Me.cmb_month_21.Size = New System.Drawing.Size(38, 20)
        Me.cmb_month_21.TabIndex = 301
        Me.cmb_month_21.Visible = False
        '
        'cmb_year_21
        '
        Me.cmb_year_21.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmb_year_21.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cmb_year_21.Items.AddRange(New Object() {"", "1900", "1901", "1902", "1903", "1904", "1905", "1906", "1907", "1908", "1909", "1910", "1911", "1912", "1913", "1914", "1915", "1916", "1917", "1918", "1919", "1920", "1921", "1922", "1923", "1924", "1925", "1926", "1927", "1928", "1929", "1930", "1931", "1932", "1933", "1934", "1935", "1936", "1937", "1938", "1939", "1940", "1941", "1942", "1943", "1944", "1945", "1946", "1947", "1948", "1949", "1950", "1951", "1952", "1953", "1954", "1955", "1956", "1957", "1958", "1959", "1960", "1961", "1962", "1963", "1964", "1965", "1966", "1967", "1968", "1969", "1970", "1971", "1972", "1973", "1974", "1975", "1976", "1977", "1978", "1979", "1980", "1981", "1982", "1983", "1984", "1985", "1986", "1987", "1988", "1989", "1990", "1991", "1992", "1993", "1994", "1995", "1996", "1997", "1998", "1999", "2000", "2001", "2002", "2003", "2004", "2005", "2006", "2007"})
        Me.cmb_year_21.Location = New System.Drawing.Point(212, 90)
        Me.cmb_year_21.Name = "cmb_year_21"
        Me.cmb_year_21.Size = New System.Drawing.Size(51, 20)
        Me.cmb_year_21.TabIndex = 300
        Me.cmb_year_21.Visible = False
        '
        'btn_history_search
        '
        Me.btn_history_search.Enabled = False
        Me.btn_history_search.Location = New System.Drawing.Point(396, 13)
        Me.btn_history_search.Name = "btn_history_search"
        Me.btn_history_search.Size = New System.Drawing.Size(52, 24)
        Me.btn_history_search.TabIndex = 282
    End Sub

End Class
