Partial Class frm_search_condition
    Inherits System.Windows.Forms.Form

    '''<summary>
    '''デザイナ サポートに必要なメソッドです。
    '''このメソッドの内容をコード エディタで変更しないでください。
    '''</summary>
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart4()
        '
        'cmb_year_61
        '
        Me.cmb_year_61.Items.AddRange(New Object() {"", "1900", "1901", "1902", "1903", "1904", "1905", "1906", "1907", "1908", "1909", "1910", "1911", "1912", "1913", "1914", "1915", "1916", "1917", "1918", "1919", "1920", "1921", "1922", "1923", "1924", "1925", "1926", "1927", "1928", "1929", "1930", "1931", "1932", "1933", "1934", "1935", "1936", "1937", "1938", "1939", "1940", "1941", "1942", "1943", "1944", "1945", "1946", "1947", "1948", "1949", "1950", "1951", "1952", "1953", "1954", "1955", "1956", "1957", "1958", "1959", "1960", "1961", "1962", "1963", "1964", "1965", "1966", "1967", "1968", "1969", "1970", "1971", "1972", "1973", "1974", "1975", "1976", "1977", "1978", "1979", "1980", "1981", "1982", "1983", "1984", "1985", "1986", "1987", "1988", "1989", "1990", "1991", "1992", "1993", "1994", "1995", "1996", "1997", "1998", "1999", "2000", "2001", "2002", "2003", "2004", "2005", "2006", "2007"})
        Me.cmb_year_61.Location = New System.Drawing.Point(229, 78)
        Me.cmb_year_61.Name = "cmb_year_61"
        Me.cmb_year_61.Size = New System.Drawing.Size(51, 20)
        Me.cmb_year_61.TabIndex = 329
        '
        'btn_diagnosis_search
        '
        Me.btn_diagnosis_search.Enabled = False
        Me.btn_diagnosis_search.Location = New System.Drawing.Point(395, 12)
        Me.btn_diagnosis_search.Name = "btn_diagnosis_search"
        Me.btn_diagnosis_search.Size = New System.Drawing.Size(52, 24)
        Me.btn_diagnosis_search.TabIndex = 328
        Me.btn_diagnosis_search.Text = "検索"
        Me.btn_diagnosis_search.UseVisualStyleBackColor = True
        '
        'lbl_diagnosis_day_1
        '
        Me.lbl_diagnosis_day_1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_diagnosis_day_1.Location = New System.Drawing.Point(178, 55)
        Me.lbl_diagnosis_day_1.Name = "lbl_diagnosis_day_1"
        Me.lbl_diagnosis_day_1.Size = New System.Drawing.Size(16, 20)
        Me.lbl_diagnosis_day_1.TabIndex = 187
        Me.lbl_diagnosis_day_1.Text = "日"
        Me.lbl_diagnosis_day_1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_diagnosis_month_1
        '
        Me.lbl_diagnosis_month_1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_diagnosis_month_1.Location = New System.Drawing.Point(127, 55)
        Me.lbl_diagnosis_month_1.Name = "lbl_diagnosis_month_1"
        Me.lbl_diagnosis_month_1.Size = New System.Drawing.Size(16, 20)
        Me.lbl_diagnosis_month_1.TabIndex = 186
        Me.lbl_diagnosis_month_1.Text = "月"
        Me.lbl_diagnosis_month_1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_diagnosis_year_1
        '
        Me.lbl_diagnosis_year_1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_diagnosis_year_1.Location = New System.Drawing.Point(70, 55)
        Me.lbl_diagnosis_year_1.Name = "lbl_diagnosis_year_1"
        Me.lbl_diagnosis_year_1.Size = New System.Drawing.Size(16, 20)
        Me.lbl_diagnosis_year_1.TabIndex = 185
        Me.lbl_diagnosis_year_1.Text = "年"
        Me.lbl_diagnosis_year_1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'cmb_diagnosis_day_1
        '
        Me.cmb_diagnosis_day_1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmb_diagnosis_day_1.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cmb_diagnosis_day_1.Items.AddRange(New Object() {"", "01", "02", "03", "04", "05", "06", "07", "08", "09", "10", "11", "12", "13", "14", "15", "16", "17", "18", "19", "20", "21", "22", "23", "24", "25", "26", "27", "28", "29", "30", "31"})
        Me.cmb_diagnosis_day_1.Location = New System.Drawing.Point(143, 55)
        Me.cmb_diagnosis_day_1.Name = "cmb_diagnosis_day_1"
        Me.cmb_diagnosis_day_1.Size = New System.Drawing.Size(38, 20)
        Me.cmb_diagnosis_day_1.TabIndex = 181
        '
        'cmb_diagnosis_month_1
        '
        Me.cmb_diagnosis_month_1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmb_diagnosis_month_1.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cmb_diagnosis_month_1.Items.AddRange(New Object() {"", "01", "02", "03", "04", "05", "06", "07", "08", "09", "10", "11", "12"})
        Me.cmb_diagnosis_month_1.Location = New System.Drawing.Point(87, 55)
        Me.cmb_diagnosis_month_1.Name = "cmb_diagnosis_month_1"
        Me.cmb_diagnosis_month_1.Size = New System.Drawing.Size(39, 20)
        Me.cmb_diagnosis_month_1.TabIndex = 180
        '
        'cmb_diagnosis_year_1
        '
        Me.cmb_diagnosis_year_1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmb_diagnosis_year_1.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cmb_diagnosis_year_1.Items.AddRange(New Object() {"1900", "1901", "1902", "1903", "1904", "1905", "1906", "1907", "1908", "1909", "1910", "1911", "1912", "1913", "1914", "1915", "1916", "1917", "1918", "1919", "1920", "1921", "1922", "1923", "1924", "1925", "1926", "1927", "1928", "1929", "1930", "1931", "1932", "1933", "1934", "1935", "1936", "1937", "1938", "1939", "1940", "1941", "1942", "1943", "1944", "1945", "1946", "1947", "1948", "1949", "1950", "1951", "1952", "1953", "1954", "1955", "1956", "1957", "1958", "1959", "1960", "1961", "1962", "1963", "1964", "1965", "1966", "1967", "1968", "1969", "1970", "1971", "1972", "1973", "1974", "1975", "1976", "1977", "1978", "1979", "1980", "1981", "1982", "1983", "1984", "1985", "1986", "1987", "1988", "1989", "1990", "1991", "1992", "1993", "1994", "1995", "1996", "1997", "1998", "1999", "2000", "2001", "2002", "2003", "2004", "2005", "2006", "2007"})
        Me.cmb_diagnosis_year_1.Location = New System.Drawing.Point(19, 55)
        Me.cmb_diagnosis_year_1.Name = "cmb_diagnosis_year_1"
        Me.cmb_diagnosis_year_1.Size = New System.Drawing.Size(50, 20)
        Me.cmb_diagnosis_year_1.TabIndex = 179
        '
        'cmb_diagnosis_div2_1
        '
        Me.cmb_diagnosis_div2_1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmb_diagnosis_div2_1.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cmb_diagnosis_div2_1.Location = New System.Drawing.Point(107, 103)
        Me.cmb_diagnosis_div2_1.Name = "cmb_diagnosis_div2_1"
        Me.cmb_diagnosis_div2_1.Size = New System.Drawing.Size(88, 20)
        Me.cmb_diagnosis_div2_1.TabIndex = 184
        '
        'cmb_diagnosis_div1_1
        '
        Me.cmb_diagnosis_div1_1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmb_diagnosis_div1_1.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cmb_diagnosis_div1_1.Location = New System.Drawing.Point(19, 103)
        Me.cmb_diagnosis_div1_1.Name = "cmb_diagnosis_div1_1"
        Me.cmb_diagnosis_div1_1.Size = New System.Drawing.Size(88, 20)
        Me.cmb_diagnosis_div1_1.TabIndex = 183
        '
        'cmb_diagnosis_person_1
        '
        Me.cmb_diagnosis_person_1.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cmb_diagnosis_person_1.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.cmb_diagnosis_person_1.Location = New System.Drawing.Point(19, 81)
        Me.cmb_diagnosis_person_1.Name = "cmb_diagnosis_person_1"
        Me.cmb_diagnosis_person_1.Size = New System.Drawing.Size(177, 20)
        Me.cmb_diagnosis_person_1.TabIndex = 182
        '
        'cmb_diagnosis_Condition1
        '
        Me.cmb_diagnosis_Condition1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmb_diagnosis_Condition1.Enabled = False
        Me.cmb_diagnosis_Condition1.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cmb_diagnosis_Condition1.Items.AddRange(New Object() {"を含む", "を含まない", "に等しい", "に等しくない", "以上", "以下"})
        Me.cmb_diagnosis_Condition1.Location = New System.Drawing.Point(304, 16)
        Me.cmb_diagnosis_Condition1.Name = "cmb_diagnosis_Condition1"
        Me.cmb_diagnosis_Condition1.Size = New System.Drawing.Size(84, 20)
        Me.cmb_diagnosis_Condition1.TabIndex = 48
        '
        'cmb_diagnosis1
        '
        Me.cmb_diagnosis1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmb_diagnosis1.Enabled = False
        Me.cmb_diagnosis1.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cmb_diagnosis1.Items.AddRange(New Object() {"診断日", "診断担当者", "診断項目"})
        Me.cmb_diagnosis1.Location = New System.Drawing.Point(19, 16)
        Me.cmb_diagnosis1.Name = "cmb_diagnosis1"
        Me.cmb_diagnosis1.Size = New System.Drawing.Size(105, 21)
        Me.cmb_diagnosis1.TabIndex = 46
        '
        'chk_diagnosis1
        '
        Me.chk_diagnosis1.Location = New System.Drawing.Point(4, 13)
        Me.chk_diagnosis1.Name = "chk_diagnosis1"
        Me.chk_diagnosis1.Size = New System.Drawing.Size(16, 24)
        Me.chk_diagnosis1.TabIndex = 11
        Me.chk_diagnosis1.Visible = False
        '
        'grp_construction
        '
        Me.grp_construction.BackColor = System.Drawing.Color.FromArgb(CType(CType(130, Byte), Integer), CType(CType(195, Byte), Integer), CType(CType(240, Byte), Integer))
        Me.grp_construction.Controls.Add(Me.txt_order_money_52)
        Me.grp_construction.Controls.Add(Me.txt_order_money_51)
        Me.grp_construction.Controls.Add(Me.txt_Construction_order_money_1)
        Me.grp_construction.Controls.Add(Me.cmb_Condition52)
        Me.grp_construction.Controls.Add(Me.cmb_Condition51)
        Me.grp_construction.Controls.Add(Me.cmb_day_52)
        Me.grp_construction.Controls.Add(Me.cmb_month_52)
        Me.grp_construction.Controls.Add(Me.cmb_year_52)
        Me.grp_construction.Controls.Add(Me.txt_Construction_birthday_1)
        Me.grp_construction.Controls.Add(Me.btn_Construction_1)
        Me.grp_construction.Controls.Add(Me.cmb_day_51)
        Me.grp_construction.Controls.Add(Me.cmb_month_51)
        Me.grp_construction.Controls.Add(Me.cmb_year_51)
        Me.grp_construction.Controls.Add(Me.btn_construction_search)
        Me.grp_construction.Controls.Add(Me.cmb_construction_form_1)
        Me.grp_construction.Controls.Add(Me.cmb_delivery_month_1)
        Me.grp_construction.Controls.Add(Me.lbl_delivery_day_1)
        Me.grp_construction.Controls.Add(Me.lbl_delivery_month_1)
        Me.grp_construction.Controls.Add(Me.lbl_delivery_year_1)
        Me.grp_construction.Controls.Add(Me.cmb_delivery_day_1)
        Me.grp_construction.Controls.Add(Me.cmb_delivery_year_1)
        Me.grp_construction.Controls.Add(Me.cmb_contract_month_1)
        Me.grp_construction.Controls.Add(Me.cmb_uke_tanto_1)
        Me.grp_construction.Controls.Add(Me.cmb_eigyo_tanto_1)
        Me.grp_construction.Controls.Add(Me.cmb_status_1)
        Me.grp_construction.Controls.Add(Me.cmb_estimator_1)
        Me.grp_construction.Controls.Add(Me.txt_contract_money_1)
        Me.grp_construction.Controls.Add(Me.txt_estimated_money_1)
        Me.grp_construction.Controls.Add(Me.lbl_contract_day_1)
        Me.grp_construction.Controls.Add(Me.lbl_contract_month_1)
        Me.grp_construction.Controls.Add(Me.lbl_contract_year_1)
        Me.grp_construction.Controls.Add(Me.cmb_contract_day_1)
        Me.grp_construction.Controls.Add(Me.cmb_contract_year_1)
        Me.grp_construction.Controls.Add(Me.txt_construction_name_1)
        Me.grp_construction.Controls.Add(Me.cmb_construction_Condition1)
        Me.grp_construction.Controls.Add(Me.cmb_construction1)
        Me.grp_construction.Controls.Add(Me.chk_construction1)
        Me.grp_construction.Location = New System.Drawing.Point(478, 54)
        Me.grp_construction.Name = "grp_construction"
        Me.grp_construction.Size = New System.Drawing.Size(453, 42)
        Me.grp_construction.TabIndex = 24
        Me.grp_construction.TabStop = False
        Me.grp_construction.Text = "工事情報"
        '
        'txt_order_money_52
        '
        Me.txt_order_money_52.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt_order_money_52.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txt_order_money_52.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txt_order_money_52.LmitType = LimitTextBox.num_LmitType.DECIMAL_NUM
        Me.txt_order_money_52.Location = New System.Drawing.Point(228, 206)
        Me.txt_order_money_52.MaxLength = 8
        Me.txt_order_money_52.Name = "txt_order_money_52"
        Me.txt_order_money_52.ReadOnly = True
        Me.txt_order_money_52.Size = New System.Drawing.Size(145, 19)
        Me.txt_order_money_52.TabIndex = 338
        Me.txt_order_money_52.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txt_order_money_51
        '
        Me.txt_order_money_51.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt_order_money_51.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txt_order_money_51.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txt_order_money_51.LmitType = LimitTextBox.num_LmitType.DECIMAL_NUM
        Me.txt_order_money_51.Location = New System.Drawing.Point(228, 184)
        Me.txt_order_money_51.MaxLength = 8
        Me.txt_order_money_51.Name = "txt_order_money_51"
        Me.txt_order_money_51.ReadOnly = True
        Me.txt_order_money_51.Size = New System.Drawing.Size(145, 19)
        Me.txt_order_money_51.TabIndex = 337
        Me.txt_order_money_51.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txt_Construction_order_money_1
        '
        Me.txt_Construction_order_money_1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt_Construction_order_money_1.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txt_Construction_order_money_1.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txt_Construction_order_money_1.LmitType = LimitTextBox.num_LmitType.DECIMAL_NUM
        Me.txt_Construction_order_money_1.Location = New System.Drawing.Point(228, 163)
        Me.txt_Construction_order_money_1.MaxLength = 8
        Me.txt_Construction_order_money_1.Name = "txt_Construction_order_money_1"
        Me.txt_Construction_order_money_1.ReadOnly = True
        Me.txt_Construction_order_money_1.Size = New System.Drawing.Size(202, 19)
        Me.txt_Construction_order_money_1.TabIndex = 336
        Me.txt_Construction_order_money_1.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'cmb_Condition52
        '
        Me.cmb_Condition52.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmb_Condition52.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cmb_Condition52.Items.AddRange(New Object() {"に等しい", "に等しくない", "以前", "以降"})
        Me.cmb_Condition52.Location = New System.Drawing.Point(365, 100)
        Me.cmb_Condition52.Name = "cmb_Condition52"
        Me.cmb_Condition52.Size = New System.Drawing.Size(84, 20)
        Me.cmb_Condition52.TabIndex = 335
        '
        'cmb_Condition51
        '
        Me.cmb_Condition51.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmb_Condition51.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cmb_Condition51.Items.AddRange(New Object() {"に等しい", "に等しくない", "以前", "以降"})
        Me.cmb_Condition51.Location = New System.Drawing.Point(365, 78)
        Me.cmb_Condition51.Name = "cmb_Condition51"
        Me.cmb_Condition51.Size = New System.Drawing.Size(84, 20)
        Me.cmb_Condition51.TabIndex = 334
        '
        'cmb_day_52
        '
        Me.cmb_day_52.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmb_day_52.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cmb_day_52.Items.AddRange(New Object() {"", "01", "02", "03", "04", "05", "06", "07", "08", "09", "10", "11", "12", "13", "14", "15", "16", "17", "18", "19", "20", "21", "22", "23", "24", "25", "26", "27", "28", "29", "30", "31"})
        Me.cmb_day_52.Location = New System.Drawing.Point(325, 99)
        Me.cmb_day_52.Name = "cmb_day_52"
        Me.cmb_day_52.Size = New System.Drawing.Size(35, 20)
        Me.cmb_day_52.TabIndex = 333
        '
        'cmb_month_52
        '
        Me.cmb_month_52.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmb_month_52.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cmb_month_52.Items.AddRange(New Object() {"", "01", "02", "03", "04", "05", "06", "07", "08", "09", "10", "11", "12"})
        Me.cmb_month_52.Location = New System.Drawing.Point(282, 99)
        Me.cmb_month_52.Name = "cmb_month_52"
        Me.cmb_month_52.Size = New System.Drawing.Size(38, 20)
        Me.cmb_month_52.TabIndex = 332
        '
        'cmb_year_52
        '
        Me.cmb_year_52.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmb_year_52.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cmb_year_52.Items.AddRange(New Object() {"", "1900", "1901", "1902", "1903", "1904", "1905", "1906", "1907", "1908", "1909", "1910", "1911", "1912", "1913", "1914", "1915", "1916", "1917", "1918", "1919", "1920", "1921", "1922", "1923", "1924", "1925", "1926", "1927", "1928", "1929", "1930", "1931", "1932", "1933", "1934", "1935", "1936", "1937", "1938", "1939", "1940", "1941", "1942", "1943", "1944", "1945", "1946", "1947", "1948", "1949", "1950", "1951", "1952", "1953", "1954", "1955", "1956", "1957", "1958", "1959", "1960", "1961", "1962", "1963", "1964", "1965", "1966", "1967", "1968", "1969", "1970", "1971", "1972", "1973", "1974", "1975", "1976", "1977", "1978", "1979", "1980", "1981", "1982", "1983", "1984", "1985", "1986", "1987", "1988", "1989", "1990", "1991", "1992", "1993", "1994", "1995", "1996", "1997", "1998", "1999", "2000", "2001", "2002", "2003", "2004", "2005", "2006", "2007"})
        Me.cmb_year_52.Location = New System.Drawing.Point(228, 99)
        Me.cmb_year_52.Name = "cmb_year_52"
        Me.cmb_year_52.Size = New System.Drawing.Size(51, 20)
        Me.cmb_year_52.TabIndex = 331
        '
        'txt_Construction_birthday_1
        '
        Me.txt_Construction_birthday_1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt_Construction_birthday_1.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txt_Construction_birthday_1.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.txt_Construction_birthday_1.Location = New System.Drawing.Point(228, 120)
        Me.txt_Construction_birthday_1.MaxLength = 40
        Me.txt_Construction_birthday_1.Name = "txt_Construction_birthday_1"
        Me.txt_Construction_birthday_1.ReadOnly = True
        Me.txt_Construction_birthday_1.Size = New System.Drawing.Size(208, 19)
        Me.txt_Construction_birthday_1.TabIndex = 330
        Me.txt_Construction_birthday_1.Visible = False
        '
        'btn_Construction_1
        '
        Me.btn_Construction_1.Location = New System.Drawing.Point(228, 139)
        Me.btn_Construction_1.Name = "btn_Construction_1"
        Me.btn_Construction_1.Size = New System.Drawing.Size(61, 24)
        Me.btn_Construction_1.TabIndex = 329
        Me.btn_Construction_1.Text = "日付指定"
        Me.btn_Construction_1.UseVisualStyleBackColor = True
        Me.btn_Construction_1.Visible = False
        '
        'cmb_day_51
        '
        Me.cmb_day_51.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmb_day_51.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cmb_day_51.Items.AddRange(New Object() {"", "01", "02", "03", "04", "05", "06", "07", "08", "09", "10", "11", "12", "13", "14", "15", "16", "17", "18", "19", "20", "21", "22", "23", "24", "25", "26", "27", "28", "29", "30", "31"})
        Me.cmb_day_51.Location = New System.Drawing.Point(325, 78)
        Me.cmb_day_51.Name = "cmb_day_51"
        Me.cmb_day_51.Size = New System.Drawing.Size(35, 20)
        Me.cmb_day_51.TabIndex = 328
        '
        'cmb_month_51
        '
        Me.cmb_month_51.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmb_month_51.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cmb_month_51.Items.AddRange(New Object() {"", "01", "02", "03", "04", "05", "06", "07", "08", "09", "10", "11", "12"})
        Me.cmb_month_51.Location = New System.Drawing.Point(282, 78)
        Me.cmb_month_51.Name = "cmb_month_51"
        Me.cmb_month_51.Size = New System.Drawing.Size(38, 20)
        Me.cmb_month_51.TabIndex = 327
        '
        'cmb_year_51
        '
        Me.cmb_year_51.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmb_year_51.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cmb_year_51.Items.AddRange(New Object() {"", "1900", "1901", "1902", "1903", "1904", "1905", "1906", "1907", "1908", "1909", "1910", "1911", "1912", "1913", "1914", "1915", "1916", "1917", "1918", "1919", "1920", "1921", "1922", "1923", "1924", "1925", "1926", "1927", "1928", "1929", "1930", "1931", "1932", "1933", "1934", "1935", "1936", "1937", "1938", "1939", "1940", "1941", "1942", "1943", "1944", "1945", "1946", "1947", "1948", "1949", "1950", "1951", "1952", "1953", "1954", "1955", "1956", "1957", "1958", "1959", "1960", "1961", "1962", "1963", "1964", "1965", "1966", "1967", "1968", "1969", "1970", "1971", "1972", "1973", "1974", "1975", "1976", "1977", "1978", "1979", "1980", "1981", "1982", "1983", "1984", "1985", "1986", "1987", "1988", "1989", "1990", "1991", "1992", "1993", "1994", "1995", "1996", "1997", "1998", "1999", "2000", "2001", "2002", "2003", "2004", "2005", "2006", "2007"})
        Me.cmb_year_51.Location = New System.Drawing.Point(228, 78)
        Me.cmb_year_51.Name = "cmb_year_51"
        Me.cmb_year_51.Size = New System.Drawing.Size(51, 20)
        Me.cmb_year_51.TabIndex = 326
        '
        'btn_construction_search
        '
        Me.btn_construction_search.Enabled = False
        Me.btn_construction_search.Location = New System.Drawing.Point(396, 14)
        Me.btn_construction_search.Name = "btn_construction_search"
        Me.btn_construction_search.Size = New System.Drawing.Size(52, 24)
        Me.btn_construction_search.TabIndex = 325
        Me.btn_construction_search.Text = "検索"
        Me.btn_construction_search.UseVisualStyleBackColor = True
        '
        'cmb_construction_form_1
        '
        Me.cmb_construction_form_1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmb_construction_form_1.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cmb_construction_form_1.Items.AddRange(New Object() {"折衝中", "逸注"})
        Me.cmb_construction_form_1.Location = New System.Drawing.Point(14, 184)
        Me.cmb_construction_form_1.Name = "cmb_construction_form_1"
        Me.cmb_construction_form_1.Size = New System.Drawing.Size(177, 20)
        Me.cmb_construction_form_1.TabIndex = 324
        '
        'cmb_delivery_month_1
        '
        Me.cmb_delivery_month_1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmb_delivery_month_1.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cmb_delivery_month_1.Items.AddRange(New Object() {"", "01", "02", "03", "04", "05", "06", "07", "08", "09", "10", "11", "12"})
        Me.cmb_delivery_month_1.Location = New System.Drawing.Point(76, 257)
        Me.cmb_delivery_month_1.Name = "cmb_delivery_month_1"
        Me.cmb_delivery_month_1.Size = New System.Drawing.Size(40, 20)
        Me.cmb_delivery_month_1.TabIndex = 300
        '
        'lbl_delivery_day_1
        '
        Me.lbl_delivery_day_1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_delivery_day_1.Location = New System.Drawing.Point(174, 257)
        Me.lbl_delivery_day_1.Name = "lbl_delivery_day_1"
        Me.lbl_delivery_day_1.Size = New System.Drawing.Size(15, 20)
        Me.lbl_delivery_day_1.TabIndex = 304
        Me.lbl_delivery_day_1.Text = "日"
        Me.lbl_delivery_day_1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_delivery_month_1
        '
        Me.lbl_delivery_month_1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_delivery_month_1.Location = New System.Drawing.Point(116, 257)
        Me.lbl_delivery_month_1.Name = "lbl_delivery_month_1"
        Me.lbl_delivery_month_1.Size = New System.Drawing.Size(16, 20)
        Me.lbl_delivery_month_1.TabIndex = 303
        Me.lbl_delivery_month_1.Text = "月"
        Me.lbl_delivery_month_1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_delivery_year_1
        '
        Me.lbl_delivery_year_1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_delivery_year_1.Location = New System.Drawing.Point(60, 257)
        Me.lbl_delivery_year_1.Name = "lbl_delivery_year_1"
        Me.lbl_delivery_year_1.Size = New System.Drawing.Size(16, 20)
        Me.lbl_delivery_year_1.TabIndex = 302
        Me.lbl_delivery_year_1.Text = "年"
        Me.lbl_delivery_year_1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'cmb_delivery_day_1
        '
        Me.cmb_delivery_day_1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmb_delivery_day_1.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cmb_delivery_day_1.Items.AddRange(New Object() {"", "01", "02", "03", "04", "05", "06", "07", "08", "09", "10", "11", "12", "13", "14", "15", "16", "17", "18", "19", "20", "21", "22", "23", "24", "25", "26", "27", "28", "29", "30", "31"})
        Me.cmb_delivery_day_1.Location = New System.Drawing.Point(133, 257)
        Me.cmb_delivery_day_1.Name = "cmb_delivery_day_1"
        Me.cmb_delivery_day_1.Size = New System.Drawing.Size(40, 20)
        Me.cmb_delivery_day_1.TabIndex = 301
        '
        'cmb_delivery_year_1
        '
        Me.cmb_delivery_year_1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmb_delivery_year_1.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cmb_delivery_year_1.Items.AddRange(New Object() {"1900", "1901", "1902", "1903", "1904", "1905", "1906", "1907", "1908", "1909", "1910", "1911", "1912", "1913", "1914", "1915", "1916", "1917", "1918", "1919", "1920", "1921", "1922", "1923", "1924", "1925", "1926", "1927", "1928", "1929", "1930", "1931", "1932", "1933", "1934", "1935", "1936", "1937", "1938", "1939", "1940", "1941", "1942", "1943", "1944", "1945", "1946", "1947", "1948", "1949", "1950", "1951", "1952", "1953", "1954", "1955", "1956", "1957", "1958", "1959", "1960", "1961", "1962", "1963", "1964", "1965", "1966", "1967", "1968", "1969", "1970", "1971", "1972", "1973", "1974", "1975", "1976", "1977", "1978", "1979", "1980", "1981", "1982", "1983", "1984", "1985", "1986", "1987", "1988", "1989", "1990", "1991", "1992", "1993", "1994", "1995", "1996", "1997", "1998", "1999", "2000", "2001", "2002", "2003", "2004", "2005", "2006", "2007"})
        Me.cmb_delivery_year_1.Location = New System.Drawing.Point(12, 257)
        Me.cmb_delivery_year_1.Name = "cmb_delivery_year_1"
        Me.cmb_delivery_year_1.Size = New System.Drawing.Size(47, 20)
        Me.cmb_delivery_year_1.TabIndex = 299
        '
        'cmb_contract_month_1
        '
        Me.cmb_contract_month_1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmb_contract_month_1.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cmb_contract_month_1.Items.AddRange(New Object() {"", "01", "02", "03", "04", "05", "06", "07", "08", "09", "10", "11", "12"})
        Me.cmb_contract_month_1.Location = New System.Drawing.Point(78, 113)
        Me.cmb_contract_month_1.Name = "cmb_contract_month_1"
        Me.cmb_contract_month_1.Size = New System.Drawing.Size(40, 20)
        Me.cmb_contract_month_1.TabIndex = 197
        '
        'cmb_uke_tanto_1
        '
        Me.cmb_uke_tanto_1.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cmb_uke_tanto_1.FormattingEnabled = True
        Me.cmb_uke_tanto_1.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.cmb_uke_tanto_1.Location = New System.Drawing.Point(14, 235)
        Me.cmb_uke_tanto_1.Name = "cmb_uke_tanto_1"
        Me.cmb_uke_tanto_1.Size = New System.Drawing.Size(177, 20)
        Me.cmb_uke_tanto_1.TabIndex = 244
        '
        'cmb_eigyo_tanto_1
        '
        Me.cmb_eigyo_tanto_1.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cmb_eigyo_tanto_1.FormattingEnabled = True
        Me.cmb_eigyo_tanto_1.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.cmb_eigyo_tanto_1.Location = New System.Drawing.Point(14, 210)
        Me.cmb_eigyo_tanto_1.Name = "cmb_eigyo_tanto_1"
        Me.cmb_eigyo_tanto_1.Size = New System.Drawing.Size(177, 20)
        Me.cmb_eigyo_tanto_1.TabIndex = 243
        '
        'cmb_status_1
        '
        Me.cmb_status_1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmb_status_1.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cmb_status_1.Items.AddRange(New Object() {"折衝中", "逸注"})
        Me.cmb_status_1.Location = New System.Drawing.Point(14, 136)
        Me.cmb_status_1.Name = "cmb_status_1"
        Me.cmb_status_1.Size = New System.Drawing.Size(177, 20)
        Me.cmb_status_1.TabIndex = 205
        '
        'cmb_estimator_1
        '
        Me.cmb_estimator_1.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cmb_estimator_1.FormattingEnabled = True
        Me.cmb_estimator_1.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.cmb_estimator_1.Location = New System.Drawing.Point(14, 158)
        Me.cmb_estimator_1.Name = "cmb_estimator_1"
        Me.cmb_estimator_1.Size = New System.Drawing.Size(177, 20)
        Me.cmb_estimator_1.TabIndex = 204
        '
        'txt_contract_money_1
        '
        Me.txt_contract_money_1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt_contract_money_1.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txt_contract_money_1.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txt_contract_money_1.LmitType = LimitTextBox.num_LmitType.NUMERIC
        Me.txt_contract_money_1.Location = New System.Drawing.Point(14, 92)
        Me.txt_contract_money_1.MaxLength = 8
        Me.txt_contract_money_1.Name = "txt_contract_money_1"
        Me.txt_contract_money_1.Size = New System.Drawing.Size(177, 19)
        Me.txt_contract_money_1.TabIndex = 203
        Me.txt_contract_money_1.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txt_estimated_money_1
        '
        Me.txt_estimated_money_1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt_estimated_money_1.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txt_estimated_money_1.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txt_estimated_money_1.LmitType = LimitTextBox.num_LmitType.NUMERIC
        Me.txt_estimated_money_1.Location = New System.Drawing.Point(14, 71)
        Me.txt_estimated_money_1.MaxLength = 8
        Me.txt_estimated_money_1.Name = "txt_estimated_money_1"
        Me.txt_estimated_money_1.Size = New System.Drawing.Size(177, 19)
        Me.txt_estimated_money_1.TabIndex = 202
        Me.txt_estimated_money_1.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'lbl_contract_day_1
        '
        Me.lbl_contract_day_1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_contract_day_1.Location = New System.Drawing.Point(176, 113)
        Me.lbl_contract_day_1.Name = "lbl_contract_day_1"
        Me.lbl_contract_day_1.Size = New System.Drawing.Size(15, 20)
        Me.lbl_contract_day_1.TabIndex = 201
        Me.lbl_contract_day_1.Text = "日"
        Me.lbl_contract_day_1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_contract_month_1
        '
        Me.lbl_contract_month_1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_contract_month_1.Location = New System.Drawing.Point(118, 113)
        Me.lbl_contract_month_1.Name = "lbl_contract_month_1"
        Me.lbl_contract_month_1.Size = New System.Drawing.Size(16, 20)
        Me.lbl_contract_month_1.TabIndex = 200
        Me.lbl_contract_month_1.Text = "月"
        Me.lbl_contract_month_1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_contract_year_1
        '
        Me.lbl_contract_year_1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_contract_year_1.Location = New System.Drawing.Point(62, 113)
        Me.lbl_contract_year_1.Name = "lbl_contract_year_1"
        Me.lbl_contract_year_1.Size = New System.Drawing.Size(16, 20)
        Me.lbl_contract_year_1.TabIndex = 199
        Me.lbl_contract_year_1.Text = "年"
        Me.lbl_contract_year_1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'cmb_contract_day_1
        '
        Me.cmb_contract_day_1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmb_contract_day_1.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cmb_contract_day_1.Items.AddRange(New Object() {"", "01", "02", "03", "04", "05", "06", "07", "08", "09", "10", "11", "12", "13", "14", "15", "16", "17", "18", "19", "20", "21", "22", "23", "24", "25", "26", "27", "28", "29", "30", "31"})
        Me.cmb_contract_day_1.Location = New System.Drawing.Point(135, 113)
        Me.cmb_contract_day_1.Name = "cmb_contract_day_1"
        Me.cmb_contract_day_1.Size = New System.Drawing.Size(40, 20)
        Me.cmb_contract_day_1.TabIndex = 198
        '
        'cmb_contract_year_1
        '
        Me.cmb_contract_year_1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmb_contract_year_1.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cmb_contract_year_1.Items.AddRange(New Object() {"1900", "1901", "1902", "1903", "1904", "1905", "1906", "1907", "1908", "1909", "1910", "1911", "1912", "1913", "1914", "1915", "1916", "1917", "1918", "1919", "1920", "1921", "1922", "1923", "1924", "1925", "1926", "1927", "1928", "1929", "1930", "1931", "1932", "1933", "1934", "1935", "1936", "1937", "1938", "1939", "1940", "1941", "1942", "1943", "1944", "1945", "1946", "1947", "1948", "1949", "1950", "1951", "1952", "1953", "1954", "1955", "1956", "1957", "1958", "1959", "1960", "1961", "1962", "1963", "1964", "1965", "1966", "1967", "1968", "1969", "1970", "1971", "1972", "1973", "1974", "1975", "1976", "1977", "1978", "1979", "1980", "1981", "1982", "1983", "1984", "1985", "1986", "1987", "1988", "1989", "1990", "1991", "1992", "1993", "1994", "1995", "1996", "1997", "1998", "1999", "2000", "2001", "2002", "2003", "2004", "2005", "2006", "2007"})
        Me.cmb_contract_year_1.Location = New System.Drawing.Point(14, 113)
        Me.cmb_contract_year_1.Name = "cmb_contract_year_1"
        Me.cmb_contract_year_1.Size = New System.Drawing.Size(47, 20)
        Me.cmb_contract_year_1.TabIndex = 196
        '
        'txt_construction_name_1
        '
        Me.txt_construction_name_1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt_construction_name_1.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txt_construction_name_1.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.txt_construction_name_1.Location = New System.Drawing.Point(14, 50)
        Me.txt_construction_name_1.MaxLength = 50
        Me.txt_construction_name_1.Name = "txt_construction_name_1"
        Me.txt_construction_name_1.Size = New System.Drawing.Size(177, 19)
        Me.txt_construction_name_1.TabIndex = 195
        '
        'cmb_construction_Condition1
        '
        Me.cmb_construction_Condition1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmb_construction_Condition1.Enabled = False
        Me.cmb_construction_Condition1.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
    End Sub

End Class
