Partial Class frm_search_condition_backup
    Inherits System.Windows.Forms.Form

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart11()
        '
        'txt_construction_name_3
        '
        Me.txt_construction_name_3.MaxLength = 50
        Me.txt_construction_name_3.Name = "txt_construction_name_3"
        Me.txt_construction_name_3.Size = New System.Drawing.Size(177, 19)
        Me.txt_construction_name_3.TabIndex = 217
        '
        'cmb_status_2
        '
        Me.cmb_status_2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmb_status_2.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cmb_status_2.Items.AddRange(New Object() {"折衝中", "逸注"})
        Me.cmb_status_2.Location = New System.Drawing.Point(189, 203)
        Me.cmb_status_2.Name = "cmb_status_2"
        Me.cmb_status_2.Size = New System.Drawing.Size(177, 20)
        Me.cmb_status_2.TabIndex = 216
        '
        'cmb_estimator_2
        '
        Me.cmb_estimator_2.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cmb_estimator_2.FormattingEnabled = True
        Me.cmb_estimator_2.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.cmb_estimator_2.Location = New System.Drawing.Point(189, 224)
        Me.cmb_estimator_2.Name = "cmb_estimator_2"
        Me.cmb_estimator_2.Size = New System.Drawing.Size(177, 20)
        Me.cmb_estimator_2.TabIndex = 215
        '
        'txt_contract_money_2
        '
        Me.txt_contract_money_2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt_contract_money_2.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txt_contract_money_2.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txt_contract_money_2.LmitType = SybeRio.LimitTextBox.num_LmitType.NUMERIC
        Me.txt_contract_money_2.Location = New System.Drawing.Point(189, 160)
        Me.txt_contract_money_2.MaxLength = 8
        Me.txt_contract_money_2.Name = "txt_contract_money_2"
        Me.txt_contract_money_2.Size = New System.Drawing.Size(177, 19)
        Me.txt_contract_money_2.TabIndex = 214
        Me.txt_contract_money_2.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txt_estimated_money_2
        '
        Me.txt_estimated_money_2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt_estimated_money_2.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txt_estimated_money_2.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txt_estimated_money_2.LmitType = SybeRio.LimitTextBox.num_LmitType.NUMERIC
        Me.txt_estimated_money_2.Location = New System.Drawing.Point(189, 139)
        Me.txt_estimated_money_2.MaxLength = 8
        Me.txt_estimated_money_2.Name = "txt_estimated_money_2"
        Me.txt_estimated_money_2.Size = New System.Drawing.Size(177, 19)
        Me.txt_estimated_money_2.TabIndex = 213
        Me.txt_estimated_money_2.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'lbl_contract_day_2
        '
        Me.lbl_contract_day_2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_contract_day_2.Location = New System.Drawing.Point(351, 180)
        Me.lbl_contract_day_2.Name = "lbl_contract_day_2"
        Me.lbl_contract_day_2.Size = New System.Drawing.Size(15, 20)
        Me.lbl_contract_day_2.TabIndex = 212
        Me.lbl_contract_day_2.Text = "日"
        Me.lbl_contract_day_2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_contract_month_2
        '
        Me.lbl_contract_month_2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_contract_month_2.Location = New System.Drawing.Point(293, 180)
        Me.lbl_contract_month_2.Name = "lbl_contract_month_2"
        Me.lbl_contract_month_2.Size = New System.Drawing.Size(16, 20)
        Me.lbl_contract_month_2.TabIndex = 211
        Me.lbl_contract_month_2.Text = "月"
        Me.lbl_contract_month_2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_contract_year_2
        '
        Me.lbl_contract_year_2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_contract_year_2.Location = New System.Drawing.Point(237, 180)
        Me.lbl_contract_year_2.Name = "lbl_contract_year_2"
        Me.lbl_contract_year_2.Size = New System.Drawing.Size(16, 20)
        Me.lbl_contract_year_2.TabIndex = 210
        Me.lbl_contract_year_2.Text = "年"
        Me.lbl_contract_year_2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'cmb_contract_day_2
        '
        Me.cmb_contract_day_2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmb_contract_day_2.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cmb_contract_day_2.Items.AddRange(New Object() {"", "01", "02", "03", "04", "05", "06", "07", "08", "09", "10", "11", "12", "13", "14", "15", "16", "17", "18", "19", "20", "21", "22", "23", "24", "25", "26", "27", "28", "29", "30", "31"})
        Me.cmb_contract_day_2.Location = New System.Drawing.Point(310, 180)
        Me.cmb_contract_day_2.Name = "cmb_contract_day_2"
        Me.cmb_contract_day_2.Size = New System.Drawing.Size(40, 20)
        Me.cmb_contract_day_2.TabIndex = 209
        '
        'cmb_contract_month_2
        '
        Me.cmb_contract_month_2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmb_contract_month_2.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cmb_contract_month_2.Items.AddRange(New Object() {"", "01", "02", "03", "04", "05", "06", "07", "08", "09", "10", "11", "12"})
        Me.cmb_contract_month_2.Location = New System.Drawing.Point(253, 180)
        Me.cmb_contract_month_2.Name = "cmb_contract_month_2"
        Me.cmb_contract_month_2.Size = New System.Drawing.Size(40, 20)
        Me.cmb_contract_month_2.TabIndex = 208
        '
        'cmb_contract_year_2
        '
        Me.cmb_contract_year_2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmb_contract_year_2.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cmb_contract_year_2.Items.AddRange(New Object() {"1900", "1901", "1902", "1903", "1904", "1905", "1906", "1907", "1908", "1909", "1910", "1911", "1912", "1913", "1914", "1915", "1916", "1917", "1918", "1919", "1920", "1921", "1922", "1923", "1924", "1925", "1926", "1927", "1928", "1929", "1930", "1931", "1932", "1933", "1934", "1935", "1936", "1937", "1938", "1939", "1940", "1941", "1942", "1943", "1944", "1945", "1946", "1947", "1948", "1949", "1950", "1951", "1952", "1953", "1954", "1955", "1956", "1957", "1958", "1959", "1960", "1961", "1962", "1963", "1964", "1965", "1966", "1967", "1968", "1969", "1970", "1971", "1972", "1973", "1974", "1975", "1976", "1977", "1978", "1979", "1980", "1981", "1982", "1983", "1984", "1985", "1986", "1987", "1988", "1989", "1990", "1991", "1992", "1993", "1994", "1995", "1996", "1997", "1998", "1999", "2000", "2001", "2002", "2003", "2004", "2005", "2006", "2007"})
        Me.cmb_contract_year_2.Location = New System.Drawing.Point(189, 180)
        Me.cmb_contract_year_2.Name = "cmb_contract_year_2"
        Me.cmb_contract_year_2.Size = New System.Drawing.Size(47, 20)
        Me.cmb_contract_year_2.TabIndex = 207
        '
        'txt_construction_name_2
        '
        Me.txt_construction_name_2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt_construction_name_2.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txt_construction_name_2.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.txt_construction_name_2.Location = New System.Drawing.Point(189, 118)
        Me.txt_construction_name_2.MaxLength = 50
        Me.txt_construction_name_2.Name = "txt_construction_name_2"
        Me.txt_construction_name_2.Size = New System.Drawing.Size(177, 19)
        Me.txt_construction_name_2.TabIndex = 206
        '
        'cmb_status_1
        '
        Me.cmb_status_1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmb_status_1.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cmb_status_1.Items.AddRange(New Object() {"折衝中", "逸注"})
        Me.cmb_status_1.Location = New System.Drawing.Point(6, 204)
        Me.cmb_status_1.Name = "cmb_status_1"
        Me.cmb_status_1.Size = New System.Drawing.Size(177, 20)
        Me.cmb_status_1.TabIndex = 205
        '
        'cmb_estimator_1
        '
        Me.cmb_estimator_1.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cmb_estimator_1.FormattingEnabled = True
        Me.cmb_estimator_1.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.cmb_estimator_1.Location = New System.Drawing.Point(6, 226)
        Me.cmb_estimator_1.Name = "cmb_estimator_1"
        Me.cmb_estimator_1.Size = New System.Drawing.Size(177, 20)
        Me.cmb_estimator_1.TabIndex = 204
        '
        'txt_contract_money_1
        '
        Me.txt_contract_money_1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt_contract_money_1.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txt_contract_money_1.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txt_contract_money_1.LmitType = SybeRio.LimitTextBox.num_LmitType.NUMERIC
        Me.txt_contract_money_1.Location = New System.Drawing.Point(6, 160)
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
        Me.txt_estimated_money_1.LmitType = SybeRio.LimitTextBox.num_LmitType.NUMERIC
        Me.txt_estimated_money_1.Location = New System.Drawing.Point(6, 139)
        Me.txt_estimated_money_1.MaxLength = 8
        Me.txt_estimated_money_1.Name = "txt_estimated_money_1"
        Me.txt_estimated_money_1.Size = New System.Drawing.Size(177, 19)
        Me.txt_estimated_money_1.TabIndex = 202
        Me.txt_estimated_money_1.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'lbl_contract_day_1
        '
        Me.lbl_contract_day_1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_contract_day_1.Location = New System.Drawing.Point(168, 181)
        Me.lbl_contract_day_1.Name = "lbl_contract_day_1"
        Me.lbl_contract_day_1.Size = New System.Drawing.Size(15, 20)
        Me.lbl_contract_day_1.TabIndex = 201
        Me.lbl_contract_day_1.Text = "日"
        Me.lbl_contract_day_1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_contract_month_1
        '
        Me.lbl_contract_month_1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_contract_month_1.Location = New System.Drawing.Point(110, 181)
        Me.lbl_contract_month_1.Name = "lbl_contract_month_1"
        Me.lbl_contract_month_1.Size = New System.Drawing.Size(16, 20)
        Me.lbl_contract_month_1.TabIndex = 200
        Me.lbl_contract_month_1.Text = "月"
        Me.lbl_contract_month_1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_contract_year_1
        '
        Me.lbl_contract_year_1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_contract_year_1.Location = New System.Drawing.Point(54, 181)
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
        Me.cmb_contract_day_1.Location = New System.Drawing.Point(127, 181)
        Me.cmb_contract_day_1.Name = "cmb_contract_day_1"
        Me.cmb_contract_day_1.Size = New System.Drawing.Size(40, 20)
        Me.cmb_contract_day_1.TabIndex = 198
        '
        'cmb_contract_year_1
        '
        Me.cmb_contract_year_1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmb_contract_year_1.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cmb_contract_year_1.Items.AddRange(New Object() {"1900", "1901", "1902", "1903", "1904", "1905", "1906", "1907", "1908", "1909", "1910", "1911", "1912", "1913", "1914", "1915", "1916", "1917", "1918", "1919", "1920", "1921", "1922", "1923", "1924", "1925", "1926", "1927", "1928", "1929", "1930", "1931", "1932", "1933", "1934", "1935", "1936", "1937", "1938", "1939", "1940", "1941", "1942", "1943", "1944", "1945", "1946", "1947", "1948", "1949", "1950", "1951", "1952", "1953", "1954", "1955", "1956", "1957", "1958", "1959", "1960", "1961", "1962", "1963", "1964", "1965", "1966", "1967", "1968", "1969", "1970", "1971", "1972", "1973", "1974", "1975", "1976", "1977", "1978", "1979", "1980", "1981", "1982", "1983", "1984", "1985", "1986", "1987", "1988", "1989", "1990", "1991", "1992", "1993", "1994", "1995", "1996", "1997", "1998", "1999", "2000", "2001", "2002", "2003", "2004", "2005", "2006", "2007"})
        Me.cmb_contract_year_1.Location = New System.Drawing.Point(6, 181)
        Me.cmb_contract_year_1.Name = "cmb_contract_year_1"
        Me.cmb_contract_year_1.Size = New System.Drawing.Size(47, 20)
        Me.cmb_contract_year_1.TabIndex = 196
        '
        'txt_construction_name_1
        '
        Me.txt_construction_name_1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt_construction_name_1.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txt_construction_name_1.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.txt_construction_name_1.Location = New System.Drawing.Point(6, 118)
        Me.txt_construction_name_1.MaxLength = 50
        Me.txt_construction_name_1.Name = "txt_construction_name_1"
        Me.txt_construction_name_1.Size = New System.Drawing.Size(177, 19)
        Me.txt_construction_name_1.TabIndex = 195
        '
        'cmb_construction_Condition4
        '
        Me.cmb_construction_Condition4.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmb_construction_Condition4.Enabled = False
        Me.cmb_construction_Condition4.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cmb_construction_Condition4.Items.AddRange(New Object() {"を含む", "を含まない", "である", "でない", "以上", "以下"})
        Me.cmb_construction_Condition4.Location = New System.Drawing.Point(306, 79)
        Me.cmb_construction_Condition4.Name = "cmb_construction_Condition4"
        Me.cmb_construction_Condition4.Size = New System.Drawing.Size(84, 20)
        Me.cmb_construction_Condition4.TabIndex = 42
        '
        'cmb_construction4
        '
        Me.cmb_construction4.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmb_construction4.Enabled = False
        Me.cmb_construction4.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cmb_construction4.Items.AddRange(New Object() {"工事名", "見積金額", "受注金額", "受注日", "ステータス", "見積担当者", "営業担当者", "受付担当者", "引渡完了日", "工事形態"})
        Me.cmb_construction4.Location = New System.Drawing.Point(19, 79)
        Me.cmb_construction4.Name = "cmb_construction4"
        Me.cmb_construction4.Size = New System.Drawing.Size(105, 21)
        Me.cmb_construction4.TabIndex = 40
        '
        'cmb_construction_Condition3
        '
        Me.cmb_construction_Condition3.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmb_construction_Condition3.Enabled = False
        Me.cmb_construction_Condition3.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cmb_construction_Condition3.Items.AddRange(New Object() {"を含む", "を含まない", "である", "でない", "以上", "以下"})
        Me.cmb_construction_Condition3.Location = New System.Drawing.Point(306, 58)
        Me.cmb_construction_Condition3.Name = "cmb_construction_Condition3"
        Me.cmb_construction_Condition3.Size = New System.Drawing.Size(84, 20)
        Me.cmb_construction_Condition3.TabIndex = 39
        '
        'cmb_construction3
        '
        Me.cmb_construction3.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmb_construction3.Enabled = False
        Me.cmb_construction3.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cmb_construction3.Items.AddRange(New Object() {"工事名", "見積金額", "受注金額", "受注日", "ステータス", "見積担当者", "営業担当者", "受付担当者", "引渡完了日", "工事形態"})
        Me.cmb_construction3.Location = New System.Drawing.Point(19, 58)
        Me.cmb_construction3.Name = "cmb_construction3"
        Me.cmb_construction3.Size = New System.Drawing.Size(105, 21)
        Me.cmb_construction3.TabIndex = 37
        '
        'cmb_construction_Condition2
        '
        Me.cmb_construction_Condition2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmb_construction_Condition2.Enabled = False
        Me.cmb_construction_Condition2.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cmb_construction_Condition2.Items.AddRange(New Object() {"を含む", "を含まない", "である", "でない", "以上", "以下"})
        Me.cmb_construction_Condition2.Location = New System.Drawing.Point(306, 37)
        Me.cmb_construction_Condition2.Name = "cmb_construction_Condition2"
        Me.cmb_construction_Condition2.Size = New System.Drawing.Size(84, 20)
        Me.cmb_construction_Condition2.TabIndex = 36
        '
        'cmb_construction2
        '
        Me.cmb_construction2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmb_construction2.Enabled = False
        Me.cmb_construction2.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cmb_construction2.Items.AddRange(New Object() {"工事名", "見積金額", "受注金額", "受注日", "ステータス", "見積担当者", "営業担当者", "受付担当者", "引渡完了日", "工事形態"})
        Me.cmb_construction2.Location = New System.Drawing.Point(19, 37)
        Me.cmb_construction2.Name = "cmb_construction2"
        Me.cmb_construction2.Size = New System.Drawing.Size(105, 21)
        Me.cmb_construction2.TabIndex = 34
        '
        'cmb_construction_Condition1
        '
        Me.cmb_construction_Condition1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmb_construction_Condition1.Enabled = False
        Me.cmb_construction_Condition1.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cmb_construction_Condition1.Items.AddRange(New Object() {"を含む", "を含まない", "である", "でない", "以上", "以下"})
        Me.cmb_construction_Condition1.Location = New System.Drawing.Point(306, 16)
        Me.cmb_construction_Condition1.Name = "cmb_construction_Condition1"
        Me.cmb_construction_Condition1.Size = New System.Drawing.Size(84, 20)
        Me.cmb_construction_Condition1.TabIndex = 33
        '
        'cmb_construction1
        '
        Me.cmb_construction1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmb_construction1.Enabled = False
        Me.cmb_construction1.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cmb_construction1.Items.AddRange(New Object() {"工事名", "見積金額", "受注金額", "受注日", "ステータス", "見積担当者", "営業担当者", "受付担当者", "引渡完了日", "工事形態"})
        Me.cmb_construction1.Location = New System.Drawing.Point(19, 16)
        Me.cmb_construction1.Name = "cmb_construction1"
        Me.cmb_construction1.Size = New System.Drawing.Size(105, 21)
        Me.cmb_construction1.TabIndex = 31
        '
        'chk_construction4
        '
        Me.chk_construction4.Location = New System.Drawing.Point(4, 79)
        Me.chk_construction4.Name = "chk_construction4"
        Me.chk_construction4.Size = New System.Drawing.Size(16, 24)
        Me.chk_construction4.TabIndex = 9
        '
        'chk_construction3
        '
        Me.chk_construction3.Location = New System.Drawing.Point(4, 57)
        Me.chk_construction3.Name = "chk_construction3"
        Me.chk_construction3.Size = New System.Drawing.Size(16, 24)
        Me.chk_construction3.TabIndex = 8
        '
        'chk_construction2
        '
        Me.chk_construction2.Location = New System.Drawing.Point(4, 37)
        Me.chk_construction2.Name = "chk_construction2"
        Me.chk_construction2.Size = New System.Drawing.Size(16, 24)
        Me.chk_construction2.TabIndex = 7
        '
        'chk_construction1
        '
        Me.chk_construction1.Location = New System.Drawing.Point(4, 16)
        Me.chk_construction1.Name = "chk_construction1"
        Me.chk_construction1.Size = New System.Drawing.Size(16, 24)
        Me.chk_construction1.TabIndex = 6
        '
        'grp_appliance
        '
        Me.grp_appliance.BackColor = System.Drawing.Color.FromArgb(CType(CType(130, Byte), Integer), CType(CType(195, Byte), Integer), CType(CType(240, Byte), Integer))
        Me.grp_appliance.Controls.Add(Me.txt_appliance_construction_name_4)
        Me.grp_appliance.Controls.Add(Me.txt_appliance_construction_name_3)
        Me.grp_appliance.Controls.Add(Me.txt_appliance_construction_name_2)
        Me.grp_appliance.Controls.Add(Me.txt_appliance_construction_name_1)
        Me.grp_appliance.Controls.Add(Me.txt_appliance_article_num_4)
        Me.grp_appliance.Controls.Add(Me.txt_appliance_article_num_3)
        Me.grp_appliance.Controls.Add(Me.txt_appliance_article_num_2)
        Me.grp_appliance.Controls.Add(Me.txt_appliance_article_num_1)
        Me.grp_appliance.Controls.Add(Me.cmb_appliance_maker_4)
        Me.grp_appliance.Controls.Add(Me.cmb_appliance_appliance_4)
        Me.grp_appliance.Controls.Add(Me.cmb_appliance_part_4)
        Me.grp_appliance.Controls.Add(Me.cmb_appliance_maker_3)
        Me.grp_appliance.Controls.Add(Me.cmb_appliance_appliance_3)
        Me.grp_appliance.Controls.Add(Me.cmb_appliance_part_3)
        Me.grp_appliance.Controls.Add(Me.cmb_appliance_maker_2)
        Me.grp_appliance.Controls.Add(Me.cmb_appliance_appliance_2)
        Me.grp_appliance.Controls.Add(Me.cmb_appliance_part_2)
        Me.grp_appliance.Controls.Add(Me.cmb_appliance_maker_1)
        Me.grp_appliance.Controls.Add(Me.cmb_appliance_appliance_1)
        Me.grp_appliance.Controls.Add(Me.cmb_appliance_part_1)
        Me.grp_appliance.Controls.Add(Me.cmb_appliance_Condition4)
        Me.grp_appliance.Controls.Add(Me.cmb_appliance4)
        Me.grp_appliance.Controls.Add(Me.cmb_appliance_Condition3)
        Me.grp_appliance.Controls.Add(Me.cmb_appliance3)
        Me.grp_appliance.Controls.Add(Me.cmb_appliance_Condition2)
        Me.grp_appliance.Controls.Add(Me.cmb_appliance2)
        Me.grp_appliance.Controls.Add(Me.cmb_appliance_Condition1)
        Me.grp_appliance.Controls.Add(Me.cmb_appliance1)
        Me.grp_appliance.Controls.Add(Me.chk_appliance4)
        Me.grp_appliance.Controls.Add(Me.chk_appliance3)
        Me.grp_appliance.Controls.Add(Me.chk_appliance2)
        Me.grp_appliance.Controls.Add(Me.chk_appliance1)
        Me.grp_appliance.Location = New System.Drawing.Point(416, 87)
        Me.grp_appliance.Name = "grp_appliance"
        Me.grp_appliance.Size = New System.Drawing.Size(392, 105)
        Me.grp_appliance.TabIndex = 25
        Me.grp_appliance.TabStop = False
        Me.grp_appliance.Text = "器具情報"
        '
        'txt_appliance_construction_name_4
        '
        Me.txt_appliance_construction_name_4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt_appliance_construction_name_4.Location = New System.Drawing.Point(209, 259)
        Me.txt_appliance_construction_name_4.MaxLength = 50
        Me.txt_appliance_construction_name_4.Name = "txt_appliance_construction_name_4"
        Me.txt_appliance_construction_name_4.Size = New System.Drawing.Size(177, 19)
        Me.txt_appliance_construction_name_4.TabIndex = 85
        '
        'txt_appliance_construction_name_3
        '
        Me.txt_appliance_construction_name_3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt_appliance_construction_name_3.Location = New System.Drawing.Point(19, 259)
        Me.txt_appliance_construction_name_3.MaxLength = 50
        Me.txt_appliance_construction_name_3.Name = "txt_appliance_construction_name_3"
        Me.txt_appliance_construction_name_3.Size = New System.Drawing.Size(177, 19)
        Me.txt_appliance_construction_name_3.TabIndex = 84
        '
        'txt_appliance_construction_name_2
        '
        Me.txt_appliance_construction_name_2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt_appliance_construction_name_2.Location = New System.Drawing.Point(208, 118)
        Me.txt_appliance_construction_name_2.MaxLength = 50
        Me.txt_appliance_construction_name_2.Name = "txt_appliance_construction_name_2"
        Me.txt_appliance_construction_name_2.Size = New System.Drawing.Size(177, 19)
        Me.txt_appliance_construction_name_2.TabIndex = 83
        '
        'txt_appliance_construction_name_1
        '
        Me.txt_appliance_construction_name_1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt_appliance_construction_name_1.Location = New System.Drawing.Point(19, 117)
        Me.txt_appliance_construction_name_1.MaxLength = 50
        Me.txt_appliance_construction_name_1.Name = "txt_appliance_construction_name_1"
        Me.txt_appliance_construction_name_1.Size = New System.Drawing.Size(177, 19)
        Me.txt_appliance_construction_name_1.TabIndex = 82
        '
        'txt_appliance_article_num_4
        '
        Me.txt_appliance_article_num_4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt_appliance_article_num_4.Location = New System.Drawing.Point(209, 361)
        Me.txt_appliance_article_num_4.MaxLength = 25
        Me.txt_appliance_article_num_4.Name = "txt_appliance_article_num_4"
        Me.txt_appliance_article_num_4.Size = New System.Drawing.Size(177, 19)
        Me.txt_appliance_article_num_4.TabIndex = 81
        '
        'txt_appliance_article_num_3
        '
        Me.txt_appliance_article_num_3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt_appliance_article_num_3.Location = New System.Drawing.Point(19, 361)
        Me.txt_appliance_article_num_3.MaxLength = 25
        Me.txt_appliance_article_num_3.Name = "txt_appliance_article_num_3"
        Me.txt_appliance_article_num_3.Size = New System.Drawing.Size(177, 19)
        Me.txt_appliance_article_num_3.TabIndex = 80
        '
        'txt_appliance_article_num_2
        '
        Me.txt_appliance_article_num_2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt_appliance_article_num_2.Location = New System.Drawing.Point(209, 218)
        Me.txt_appliance_article_num_2.MaxLength = 25
        Me.txt_appliance_article_num_2.Name = "txt_appliance_article_num_2"
        Me.txt_appliance_article_num_2.Size = New System.Drawing.Size(177, 19)
        Me.txt_appliance_article_num_2.TabIndex = 79
        '
        'txt_appliance_article_num_1
        '
        Me.txt_appliance_article_num_1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt_appliance_article_num_1.Location = New System.Drawing.Point(19, 218)
        Me.txt_appliance_article_num_1.MaxLength = 25
        Me.txt_appliance_article_num_1.Name = "txt_appliance_article_num_1"
        Me.txt_appliance_article_num_1.Size = New System.Drawing.Size(177, 19)
        Me.txt_appliance_article_num_1.TabIndex = 78
        '
        'cmb_appliance_maker_4
        '
        Me.cmb_appliance_maker_4.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cmb_appliance_maker_4.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.cmb_appliance_maker_4.Location = New System.Drawing.Point(209, 310)
        Me.cmb_appliance_maker_4.Name = "cmb_appliance_maker_4"
        Me.cmb_appliance_maker_4.Size = New System.Drawing.Size(177, 20)
        Me.cmb_appliance_maker_4.TabIndex = 76
        '
        'cmb_appliance_appliance_4
        '
        Me.cmb_appliance_appliance_4.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmb_appliance_appliance_4.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cmb_appliance_appliance_4.Location = New System.Drawing.Point(209, 334)
        Me.cmb_appliance_appliance_4.Name = "cmb_appliance_appliance_4"
        Me.cmb_appliance_appliance_4.Size = New System.Drawing.Size(177, 20)
        Me.cmb_appliance_appliance_4.TabIndex = 75
        '
        'cmb_appliance_part_4
        '
        Me.cmb_appliance_part_4.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmb_appliance_part_4.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cmb_appliance_part_4.Location = New System.Drawing.Point(209, 286)
        Me.cmb_appliance_part_4.Name = "cmb_appliance_part_4"
        Me.cmb_appliance_part_4.Size = New System.Drawing.Size(177, 20)
        Me.cmb_appliance_part_4.TabIndex = 74
        '
        'cmb_appliance_maker_3
        '
        Me.cmb_appliance_maker_3.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cmb_appliance_maker_3.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.cmb_appliance_maker_3.Location = New System.Drawing.Point(19, 310)
        Me.cmb_appliance_maker_3.Name = "cmb_appliance_maker_3"
        Me.cmb_appliance_maker_3.Size = New System.Drawing.Size(177, 20)
        Me.cmb_appliance_maker_3.TabIndex = 71
        '
        'cmb_appliance_appliance_3
        '
        Me.cmb_appliance_appliance_3.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmb_appliance_appliance_3.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cmb_appliance_appliance_3.Location = New System.Drawing.Point(19, 334)
        Me.cmb_appliance_appliance_3.Name = "cmb_appliance_appliance_3"
        Me.cmb_appliance_appliance_3.Size = New System.Drawing.Size(177, 20)
        Me.cmb_appliance_appliance_3.TabIndex = 70
        '
        'cmb_appliance_part_3
        '
        Me.cmb_appliance_part_3.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmb_appliance_part_3.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cmb_appliance_part_3.Location = New System.Drawing.Point(19, 286)
        Me.cmb_appliance_part_3.Name = "cmb_appliance_part_3"
        Me.cmb_appliance_part_3.Size = New System.Drawing.Size(177, 20)
        Me.cmb_appliance_part_3.TabIndex = 69
        '
        'cmb_appliance_maker_2
        '
        Me.cmb_appliance_maker_2.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cmb_appliance_maker_2.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.cmb_appliance_maker_2.Location = New System.Drawing.Point(209, 168)
        Me.cmb_appliance_maker_2.Name = "cmb_appliance_maker_2"
        Me.cmb_appliance_maker_2.Size = New System.Drawing.Size(177, 20)
        Me.cmb_appliance_maker_2.TabIndex = 66
        '
        'cmb_appliance_appliance_2
        '
        Me.cmb_appliance_appliance_2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmb_appliance_appliance_2.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cmb_appliance_appliance_2.Location = New System.Drawing.Point(209, 192)
        Me.cmb_appliance_appliance_2.Name = "cmb_appliance_appliance_2"
        Me.cmb_appliance_appliance_2.Size = New System.Drawing.Size(177, 20)
        Me.cmb_appliance_appliance_2.TabIndex = 65
        '
        'cmb_appliance_part_2
        '
        Me.cmb_appliance_part_2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmb_appliance_part_2.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cmb_appliance_part_2.Location = New System.Drawing.Point(209, 144)
        Me.cmb_appliance_part_2.Name = "cmb_appliance_part_2"
        Me.cmb_appliance_part_2.Size = New System.Drawing.Size(177, 20)
        Me.cmb_appliance_part_2.TabIndex = 64
        '
        'cmb_appliance_maker_1
        '
        Me.cmb_appliance_maker_1.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cmb_appliance_maker_1.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.cmb_appliance_maker_1.Location = New System.Drawing.Point(19, 168)
        Me.cmb_appliance_maker_1.Name = "cmb_appliance_maker_1"
        Me.cmb_appliance_maker_1.Size = New System.Drawing.Size(177, 20)
        Me.cmb_appliance_maker_1.TabIndex = 61
        '
        'cmb_appliance_appliance_1
        '
        Me.cmb_appliance_appliance_1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmb_appliance_appliance_1.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cmb_appliance_appliance_1.Location = New System.Drawing.Point(19, 192)
        Me.cmb_appliance_appliance_1.Name = "cmb_appliance_appliance_1"
        Me.cmb_appliance_appliance_1.Size = New System.Drawing.Size(177, 20)
        Me.cmb_appliance_appliance_1.TabIndex = 60
        '
        'cmb_appliance_part_1
        '
        Me.cmb_appliance_part_1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmb_appliance_part_1.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cmb_appliance_part_1.Location = New System.Drawing.Point(19, 144)
        Me.cmb_appliance_part_1.Name = "cmb_appliance_part_1"
        Me.cmb_appliance_part_1.Size = New System.Drawing.Size(177, 20)
        Me.cmb_appliance_part_1.TabIndex = 59
        '
        'cmb_appliance_Condition4
        '
        Me.cmb_appliance_Condition4.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmb_appliance_Condition4.Enabled = False
        Me.cmb_appliance_Condition4.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cmb_appliance_Condition4.Items.AddRange(New Object() {"を含む", "を含まない", "である", "でない", "以上", "以下"})
        Me.cmb_appliance_Condition4.Location = New System.Drawing.Point(303, 79)
        Me.cmb_appliance_Condition4.Name = "cmb_appliance_Condition4"
        Me.cmb_appliance_Condition4.Size = New System.Drawing.Size(84, 20)
        Me.cmb_appliance_Condition4.TabIndex = 57
        '
        'cmb_appliance4
        '
        Me.cmb_appliance4.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmb_appliance4.Enabled = False
        Me.cmb_appliance4.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cmb_appliance4.Items.AddRange(New Object() {"工事名", "部位", "メーカー", "器具", "品番"})
        Me.cmb_appliance4.Location = New System.Drawing.Point(19, 76)
        Me.cmb_appliance4.Name = "cmb_appliance4"
        Me.cmb_appliance4.Size = New System.Drawing.Size(105, 20)
        Me.cmb_appliance4.TabIndex = 55
        '
        'cmb_appliance_Condition3
        '
        Me.cmb_appliance_Condition3.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmb_appliance_Condition3.Enabled = False
        Me.cmb_appliance_Condition3.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cmb_appliance_Condition3.Items.AddRange(New Object() {"を含む", "を含まない", "である", "でない", "以上", "以下"})
        Me.cmb_appliance_Condition3.Location = New System.Drawing.Point(303, 58)
        Me.cmb_appliance_Condition3.Name = "cmb_appliance_Condition3"
        Me.cmb_appliance_Condition3.Size = New System.Drawing.Size(84, 20)
        Me.cmb_appliance_Condition3.TabIndex = 54
        '
        'cmb_appliance3
        '
        Me.cmb_appliance3.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmb_appliance3.Enabled = False
        Me.cmb_appliance3.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cmb_appliance3.Items.AddRange(New Object() {"工事名", "部位", "メーカー", "器具", "品番"})
        Me.cmb_appliance3.Location = New System.Drawing.Point(19, 56)
        Me.cmb_appliance3.Name = "cmb_appliance3"
        Me.cmb_appliance3.Size = New System.Drawing.Size(105, 20)
        Me.cmb_appliance3.TabIndex = 52
        '
        'cmb_appliance_Condition2
        '
        Me.cmb_appliance_Condition2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmb_appliance_Condition2.Enabled = False
        Me.cmb_appliance_Condition2.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cmb_appliance_Condition2.Items.AddRange(New Object() {"を含む", "を含まない", "である", "でない", "以上", "以下"})
        Me.cmb_appliance_Condition2.Location = New System.Drawing.Point(303, 37)
        Me.cmb_appliance_Condition2.Name = "cmb_appliance_Condition2"
        Me.cmb_appliance_Condition2.Size = New System.Drawing.Size(84, 20)
        Me.cmb_appliance_Condition2.TabIndex = 51
        '
        'cmb_appliance2
        '
        Me.cmb_appliance2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmb_appliance2.Enabled = False
        Me.cmb_appliance2.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cmb_appliance2.Items.AddRange(New Object() {"工事名", "部位", "メーカー", "器具", "品番"})
        Me.cmb_appliance2.Location = New System.Drawing.Point(19, 36)
        Me.cmb_appliance2.Name = "cmb_appliance2"
        Me.cmb_appliance2.Size = New System.Drawing.Size(105, 20)
        Me.cmb_appliance2.TabIndex = 49
        '
        'cmb_appliance_Condition1
        '
        Me.cmb_appliance_Condition1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmb_appliance_Condition1.Enabled = False
        Me.cmb_appliance_Condition1.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cmb_appliance_Condition1.Items.AddRange(New Object() {"を含む", "を含まない", "である", "でない", "以上", "以下"})
        Me.cmb_appliance_Condition1.Location = New System.Drawing.Point(303, 16)
        Me.cmb_appliance_Condition1.Name = "cmb_appliance_Condition1"
        Me.cmb_appliance_Condition1.Size = New System.Drawing.Size(84, 20)
        Me.cmb_appliance_Condition1.TabIndex = 48
        '
        'cmb_appliance1
        '
        Me.cmb_appliance1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmb_appliance1.Enabled = False
        Me.cmb_appliance1.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cmb_appliance1.Items.AddRange(New Object() {"工事名", "部位", "メーカー", "器具", "品番"})
        Me.cmb_appliance1.Location = New System.Drawing.Point(19, 16)
        Me.cmb_appliance1.Name = "cmb_appliance1"
        Me.cmb_appliance1.Size = New System.Drawing.Size(105, 20)
        Me.cmb_appliance1.TabIndex = 46
        '
        'chk_appliance4
        '
        Me.chk_appliance4.Location = New System.Drawing.Point(3, 76)
        Me.chk_appliance4.Name = "chk_appliance4"
        Me.chk_appliance4.Size = New System.Drawing.Size(16, 24)
        Me.chk_appliance4.TabIndex = 14
        '
        'chk_appliance3
        '
        Me.chk_appliance3.Location = New System.Drawing.Point(3, 56)
        Me.chk_appliance3.Name = "chk_appliance3"
        Me.chk_appliance3.Size = New System.Drawing.Size(16, 24)
        Me.chk_appliance3.TabIndex = 13
        '
        'chk_appliance2
        '
        Me.chk_appliance2.Location = New System.Drawing.Point(3, 35)
        Me.chk_appliance2.Name = "chk_appliance2"
        Me.chk_appliance2.Size = New System.Drawing.Size(16, 24)
        Me.chk_appliance2.TabIndex = 12
        '
        'chk_appliance1
        '
        Me.chk_appliance1.Location = New System.Drawing.Point(3, 14)
        Me.chk_appliance1.Name = "chk_appliance1"
        Me.chk_appliance1.Size = New System.Drawing.Size(16, 24)
        Me.chk_appliance1.TabIndex = 11
        '
        'grp_subcontractor
        '
        Me.grp_subcontractor.BackColor = System.Drawing.Color.FromArgb(CType(CType(130, Byte), Integer), CType(CType(195, Byte), Integer), CType(CType(240, Byte), Integer))
        Me.grp_subcontractor.Controls.Add(Me.cmb_subcontractor_trader_4)
        Me.grp_subcontractor.Controls.Add(Me.cmb_subcontractor_trader_3)
        Me.grp_subcontractor.Controls.Add(Me.cmb_subcontractor_trader_2)
        Me.grp_subcontractor.Controls.Add(Me.cmb_subcontractor_trader_1)
        Me.grp_subcontractor.Controls.Add(Me.txt_subcontractor_construction_4)
        Me.grp_subcontractor.Controls.Add(Me.lbl_subcontractor_phone_middle_4)
        Me.grp_subcontractor.Controls.Add(Me.lbl_subcontractor_phone_top_4)
        Me.grp_subcontractor.Controls.Add(Me.txt_subcontractor_phone_middle_4)
        Me.grp_subcontractor.Controls.Add(Me.txt_subcontractor_phone_top_4)
        Me.grp_subcontractor.Controls.Add(Me.cmb_subcontractor_gyousyu_4)
        Me.grp_subcontractor.Controls.Add(Me.txt_subcontractor_person_4)
    End Sub

End Class
