Partial Class frm_search_condition_backup
    Inherits System.Windows.Forms.Form

    '注意: 以下のプロシージャは Windows フォーム デザイナーで必要です。
    'Windows フォーム デザイナーを使用して変更できます。  
    'コード エディタを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart10()
        Me.cmb_delivery_day_4.Items.AddRange(New Object() {"", "01", "02", "03", "04", "05", "06", "07", "08", "09", "10", "11", "12", "13", "14", "15", "16", "17", "18", "19", "20", "21", "22", "23", "24", "25", "26", "27", "28", "29", "30", "31"})
        Me.cmb_delivery_day_4.Location = New System.Drawing.Point(678, 235)
        Me.cmb_delivery_day_4.Name = "cmb_delivery_day_4"
        Me.cmb_delivery_day_4.Size = New System.Drawing.Size(40, 20)
        Me.cmb_delivery_day_4.TabIndex = 319
        '
        'cmb_delivery_month_4
        '
        Me.cmb_delivery_month_4.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmb_delivery_month_4.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cmb_delivery_month_4.Items.AddRange(New Object() {"", "01", "02", "03", "04", "05", "06", "07", "08", "09", "10", "11", "12"})
        Me.cmb_delivery_month_4.Location = New System.Drawing.Point(621, 235)
        Me.cmb_delivery_month_4.Name = "cmb_delivery_month_4"
        Me.cmb_delivery_month_4.Size = New System.Drawing.Size(40, 20)
        Me.cmb_delivery_month_4.TabIndex = 318
        '
        'cmb_delivery_year_4
        '
        Me.cmb_delivery_year_4.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmb_delivery_year_4.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cmb_delivery_year_4.Items.AddRange(New Object() {"1900", "1901", "1902", "1903", "1904", "1905", "1906", "1907", "1908", "1909", "1910", "1911", "1912", "1913", "1914", "1915", "1916", "1917", "1918", "1919", "1920", "1921", "1922", "1923", "1924", "1925", "1926", "1927", "1928", "1929", "1930", "1931", "1932", "1933", "1934", "1935", "1936", "1937", "1938", "1939", "1940", "1941", "1942", "1943", "1944", "1945", "1946", "1947", "1948", "1949", "1950", "1951", "19" & _
                "52", "1953", "1954", "1955", "1956", "1957", "1958", "1959", "1960", "1961", "1962", "1963", "1964", "1965", "1966", "1967", "1968", "1969", "1970", "1971", "1972", "1973", "1974", "1975", "1976", "1977", "1978", "1979", "1980", "1981", "1982", "1983", "1984", "1985", "1986", "1987", "1988", "1989", "1990", "1991", "1992", "1993", "1994", "1995", "1996", "1997", "1998", "1999", "2000", "2001", "2002", "2003", "2004", "2005", "2006", "2007"})
        Me.cmb_delivery_year_4.Location = New System.Drawing.Point(557, 235)
        Me.cmb_delivery_year_4.Name = "cmb_delivery_year_4"
        Me.cmb_delivery_year_4.Size = New System.Drawing.Size(47, 20)
        Me.cmb_delivery_year_4.TabIndex = 317
        '
        'lbl_delivery_day_3
        '
        Me.lbl_delivery_day_3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_delivery_day_3.Location = New System.Drawing.Point(538, 238)
        Me.lbl_delivery_day_3.Name = "lbl_delivery_day_3"
        Me.lbl_delivery_day_3.Size = New System.Drawing.Size(15, 20)
        Me.lbl_delivery_day_3.TabIndex = 316
        Me.lbl_delivery_day_3.Text = "日"
        Me.lbl_delivery_day_3.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_delivery_month_3
        '
        Me.lbl_delivery_month_3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_delivery_month_3.Location = New System.Drawing.Point(480, 238)
        Me.lbl_delivery_month_3.Name = "lbl_delivery_month_3"
        Me.lbl_delivery_month_3.Size = New System.Drawing.Size(16, 20)
        Me.lbl_delivery_month_3.TabIndex = 315
        Me.lbl_delivery_month_3.Text = "月"
        Me.lbl_delivery_month_3.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_delivery_year_3
        '
        Me.lbl_delivery_year_3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_delivery_year_3.Location = New System.Drawing.Point(424, 238)
        Me.lbl_delivery_year_3.Name = "lbl_delivery_year_3"
        Me.lbl_delivery_year_3.Size = New System.Drawing.Size(16, 20)
        Me.lbl_delivery_year_3.TabIndex = 314
        Me.lbl_delivery_year_3.Text = "年"
        Me.lbl_delivery_year_3.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'cmb_delivery_day_3
        '
        Me.cmb_delivery_day_3.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmb_delivery_day_3.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cmb_delivery_day_3.Items.AddRange(New Object() {"", "01", "02", "03", "04", "05", "06", "07", "08", "09", "10", "11", "12", "13", "14", "15", "16", "17", "18", "19", "20", "21", "22", "23", "24", "25", "26", "27", "28", "29", "30", "31"})
        Me.cmb_delivery_day_3.Location = New System.Drawing.Point(497, 238)
        Me.cmb_delivery_day_3.Name = "cmb_delivery_day_3"
        Me.cmb_delivery_day_3.Size = New System.Drawing.Size(40, 20)
        Me.cmb_delivery_day_3.TabIndex = 313
        '
        'cmb_delivery_month_3
        '
        Me.cmb_delivery_month_3.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmb_delivery_month_3.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cmb_delivery_month_3.Items.AddRange(New Object() {"", "01", "02", "03", "04", "05", "06", "07", "08", "09", "10", "11", "12"})
        Me.cmb_delivery_month_3.Location = New System.Drawing.Point(440, 238)
        Me.cmb_delivery_month_3.Name = "cmb_delivery_month_3"
        Me.cmb_delivery_month_3.Size = New System.Drawing.Size(40, 20)
        Me.cmb_delivery_month_3.TabIndex = 312
        '
        'cmb_delivery_year_3
        '
        Me.cmb_delivery_year_3.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmb_delivery_year_3.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cmb_delivery_year_3.Items.AddRange(New Object() {"1900", "1901", "1902", "1903", "1904", "1905", "1906", "1907", "1908", "1909", "1910", "1911", "1912", "1913", "1914", "1915", "1916", "1917", "1918", "1919", "1920", "1921", "1922", "1923", "1924", "1925", "1926", "1927", "1928", "1929", "1930", "1931", "1932", "1933", "1934", "1935", "1936", "1937", "1938", "1939", "1940", "1941", "1942", "1943", "1944", "1945", "1946", "1947", "1948", "1949", "1950", "1951", "19" & _
                "52", "1953", "1954", "1955", "1956", "1957", "1958", "1959", "1960", "1961", "1962", "1963", "1964", "1965", "1966", "1967", "1968", "1969", "1970", "1971", "1972", "1973", "1974", "1975", "1976", "1977", "1978", "1979", "1980", "1981", "1982", "1983", "1984", "1985", "1986", "1987", "1988", "1989", "1990", "1991", "1992", "1993", "1994", "1995", "1996", "1997", "1998", "1999", "2000", "2001", "2002", "2003", "2004", "2005", "2006", "2007"})
        Me.cmb_delivery_year_3.Location = New System.Drawing.Point(376, 238)
        Me.cmb_delivery_year_3.Name = "cmb_delivery_year_3"
        Me.cmb_delivery_year_3.Size = New System.Drawing.Size(47, 20)
        Me.cmb_delivery_year_3.TabIndex = 311
        '
        'lbl_delivery_day_2
        '
        Me.lbl_delivery_day_2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_delivery_day_2.Location = New System.Drawing.Point(721, 211)
        Me.lbl_delivery_day_2.Name = "lbl_delivery_day_2"
        Me.lbl_delivery_day_2.Size = New System.Drawing.Size(15, 20)
        Me.lbl_delivery_day_2.TabIndex = 310
        Me.lbl_delivery_day_2.Text = "日"
        Me.lbl_delivery_day_2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_delivery_month_2
        '
        Me.lbl_delivery_month_2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_delivery_month_2.Location = New System.Drawing.Point(663, 211)
        Me.lbl_delivery_month_2.Name = "lbl_delivery_month_2"
        Me.lbl_delivery_month_2.Size = New System.Drawing.Size(16, 20)
        Me.lbl_delivery_month_2.TabIndex = 309
        Me.lbl_delivery_month_2.Text = "月"
        Me.lbl_delivery_month_2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_delivery_year_2
        '
        Me.lbl_delivery_year_2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_delivery_year_2.Location = New System.Drawing.Point(607, 211)
        Me.lbl_delivery_year_2.Name = "lbl_delivery_year_2"
        Me.lbl_delivery_year_2.Size = New System.Drawing.Size(16, 20)
        Me.lbl_delivery_year_2.TabIndex = 308
        Me.lbl_delivery_year_2.Text = "年"
        Me.lbl_delivery_year_2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'cmb_delivery_day_2
        '
        Me.cmb_delivery_day_2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmb_delivery_day_2.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cmb_delivery_day_2.Items.AddRange(New Object() {"", "01", "02", "03", "04", "05", "06", "07", "08", "09", "10", "11", "12", "13", "14", "15", "16", "17", "18", "19", "20", "21", "22", "23", "24", "25", "26", "27", "28", "29", "30", "31"})
        Me.cmb_delivery_day_2.Location = New System.Drawing.Point(680, 211)
        Me.cmb_delivery_day_2.Name = "cmb_delivery_day_2"
        Me.cmb_delivery_day_2.Size = New System.Drawing.Size(40, 20)
        Me.cmb_delivery_day_2.TabIndex = 307
        '
        'cmb_delivery_month_2
        '
        Me.cmb_delivery_month_2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmb_delivery_month_2.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cmb_delivery_month_2.Items.AddRange(New Object() {"", "01", "02", "03", "04", "05", "06", "07", "08", "09", "10", "11", "12"})
        Me.cmb_delivery_month_2.Location = New System.Drawing.Point(623, 211)
        Me.cmb_delivery_month_2.Name = "cmb_delivery_month_2"
        Me.cmb_delivery_month_2.Size = New System.Drawing.Size(40, 20)
        Me.cmb_delivery_month_2.TabIndex = 306
        '
        'cmb_delivery_year_2
        '
        Me.cmb_delivery_year_2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmb_delivery_year_2.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cmb_delivery_year_2.Items.AddRange(New Object() {"1900", "1901", "1902", "1903", "1904", "1905", "1906", "1907", "1908", "1909", "1910", "1911", "1912", "1913", "1914", "1915", "1916", "1917", "1918", "1919", "1920", "1921", "1922", "1923", "1924", "1925", "1926", "1927", "1928", "1929", "1930", "1931", "1932", "1933", "1934", "1935", "1936", "1937", "1938", "1939", "1940", "1941", "1942", "1943", "1944", "1945", "1946", "1947", "1948", "1949", "1950", "1951", "19" & _
                "52", "1953", "1954", "1955", "1956", "1957", "1958", "1959", "1960", "1961", "1962", "1963", "1964", "1965", "1966", "1967", "1968", "1969", "1970", "1971", "1972", "1973", "1974", "1975", "1976", "1977", "1978", "1979", "1980", "1981", "1982", "1983", "1984", "1985", "1986", "1987", "1988", "1989", "1990", "1991", "1992", "1993", "1994", "1995", "1996", "1997", "1998", "1999", "2000", "2001", "2002", "2003", "2004", "2005", "2006", "2007"})
        Me.cmb_delivery_year_2.Location = New System.Drawing.Point(559, 211)
        Me.cmb_delivery_year_2.Name = "cmb_delivery_year_2"
        Me.cmb_delivery_year_2.Size = New System.Drawing.Size(47, 20)
        Me.cmb_delivery_year_2.TabIndex = 305
        '
        'lbl_delivery_day_1
        '
        Me.lbl_delivery_day_1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_delivery_day_1.Location = New System.Drawing.Point(538, 212)
        Me.lbl_delivery_day_1.Name = "lbl_delivery_day_1"
        Me.lbl_delivery_day_1.Size = New System.Drawing.Size(15, 20)
        Me.lbl_delivery_day_1.TabIndex = 304
        Me.lbl_delivery_day_1.Text = "日"
        Me.lbl_delivery_day_1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_delivery_month_1
        '
        Me.lbl_delivery_month_1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_delivery_month_1.Location = New System.Drawing.Point(480, 212)
        Me.lbl_delivery_month_1.Name = "lbl_delivery_month_1"
        Me.lbl_delivery_month_1.Size = New System.Drawing.Size(16, 20)
        Me.lbl_delivery_month_1.TabIndex = 303
        Me.lbl_delivery_month_1.Text = "月"
        Me.lbl_delivery_month_1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_delivery_year_1
        '
        Me.lbl_delivery_year_1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_delivery_year_1.Location = New System.Drawing.Point(424, 212)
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
        Me.cmb_delivery_day_1.Location = New System.Drawing.Point(497, 212)
        Me.cmb_delivery_day_1.Name = "cmb_delivery_day_1"
        Me.cmb_delivery_day_1.Size = New System.Drawing.Size(40, 20)
        Me.cmb_delivery_day_1.TabIndex = 301
        '
        'cmb_delivery_year_1
        '
        Me.cmb_delivery_year_1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmb_delivery_year_1.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cmb_delivery_year_1.Items.AddRange(New Object() {"1900", "1901", "1902", "1903", "1904", "1905", "1906", "1907", "1908", "1909", "1910", "1911", "1912", "1913", "1914", "1915", "1916", "1917", "1918", "1919", "1920", "1921", "1922", "1923", "1924", "1925", "1926", "1927", "1928", "1929", "1930", "1931", "1932", "1933", "1934", "1935", "1936", "1937", "1938", "1939", "1940", "1941", "1942", "1943", "1944", "1945", "1946", "1947", "1948", "1949", "1950", "1951", "19" & _
                "52", "1953", "1954", "1955", "1956", "1957", "1958", "1959", "1960", "1961", "1962", "1963", "1964", "1965", "1966", "1967", "1968", "1969", "1970", "1971", "1972", "1973", "1974", "1975", "1976", "1977", "1978", "1979", "1980", "1981", "1982", "1983", "1984", "1985", "1986", "1987", "1988", "1989", "1990", "1991", "1992", "1993", "1994", "1995", "1996", "1997", "1998", "1999", "2000", "2001", "2002", "2003", "2004", "2005", "2006", "2007"})
        Me.cmb_delivery_year_1.Location = New System.Drawing.Point(376, 212)
        Me.cmb_delivery_year_1.Name = "cmb_delivery_year_1"
        Me.cmb_delivery_year_1.Size = New System.Drawing.Size(47, 20)
        Me.cmb_delivery_year_1.TabIndex = 299
        '
        'cmb_contract_month_1
        '
        Me.cmb_contract_month_1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmb_contract_month_1.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cmb_contract_month_1.Items.AddRange(New Object() {"", "01", "02", "03", "04", "05", "06", "07", "08", "09", "10", "11", "12"})
        Me.cmb_contract_month_1.Location = New System.Drawing.Point(70, 181)
        Me.cmb_contract_month_1.Name = "cmb_contract_month_1"
        Me.cmb_contract_month_1.Size = New System.Drawing.Size(40, 20)
        Me.cmb_contract_month_1.TabIndex = 197
        '
        'cmb_uke_tanto_4
        '
        Me.cmb_uke_tanto_4.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cmb_uke_tanto_4.FormattingEnabled = True
        Me.cmb_uke_tanto_4.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.cmb_uke_tanto_4.Location = New System.Drawing.Point(563, 181)
        Me.cmb_uke_tanto_4.Name = "cmb_uke_tanto_4"
        Me.cmb_uke_tanto_4.Size = New System.Drawing.Size(177, 20)
        Me.cmb_uke_tanto_4.TabIndex = 250
        '
        'cmb_uke_tanto_3
        '
        Me.cmb_uke_tanto_3.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cmb_uke_tanto_3.FormattingEnabled = True
        Me.cmb_uke_tanto_3.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.cmb_uke_tanto_3.Location = New System.Drawing.Point(376, 181)
        Me.cmb_uke_tanto_3.Name = "cmb_uke_tanto_3"
        Me.cmb_uke_tanto_3.Size = New System.Drawing.Size(177, 20)
        Me.cmb_uke_tanto_3.TabIndex = 249
        '
        'cmb_uke_tanto_2
        '
        Me.cmb_uke_tanto_2.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cmb_uke_tanto_2.FormattingEnabled = True
        Me.cmb_uke_tanto_2.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.cmb_uke_tanto_2.Location = New System.Drawing.Point(563, 160)
        Me.cmb_uke_tanto_2.Name = "cmb_uke_tanto_2"
        Me.cmb_uke_tanto_2.Size = New System.Drawing.Size(177, 20)
        Me.cmb_uke_tanto_2.TabIndex = 248
        '
        'cmb_eigyo_tanto_4
        '
        Me.cmb_eigyo_tanto_4.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cmb_eigyo_tanto_4.FormattingEnabled = True
        Me.cmb_eigyo_tanto_4.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.cmb_eigyo_tanto_4.Location = New System.Drawing.Point(563, 139)
        Me.cmb_eigyo_tanto_4.Name = "cmb_eigyo_tanto_4"
        Me.cmb_eigyo_tanto_4.Size = New System.Drawing.Size(177, 20)
        Me.cmb_eigyo_tanto_4.TabIndex = 247
        '
        'cmb_eigyo_tanto_3
        '
        Me.cmb_eigyo_tanto_3.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cmb_eigyo_tanto_3.FormattingEnabled = True
        Me.cmb_eigyo_tanto_3.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.cmb_eigyo_tanto_3.Location = New System.Drawing.Point(377, 139)
        Me.cmb_eigyo_tanto_3.Name = "cmb_eigyo_tanto_3"
        Me.cmb_eigyo_tanto_3.Size = New System.Drawing.Size(177, 20)
        Me.cmb_eigyo_tanto_3.TabIndex = 246
        '
        'cmb_eigyo_tanto_2
        '
        Me.cmb_eigyo_tanto_2.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cmb_eigyo_tanto_2.FormattingEnabled = True
        Me.cmb_eigyo_tanto_2.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.cmb_eigyo_tanto_2.Location = New System.Drawing.Point(563, 117)
        Me.cmb_eigyo_tanto_2.Name = "cmb_eigyo_tanto_2"
        Me.cmb_eigyo_tanto_2.Size = New System.Drawing.Size(177, 20)
        Me.cmb_eigyo_tanto_2.TabIndex = 245
        '
        'cmb_uke_tanto_1
        '
        Me.cmb_uke_tanto_1.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cmb_uke_tanto_1.FormattingEnabled = True
        Me.cmb_uke_tanto_1.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.cmb_uke_tanto_1.Location = New System.Drawing.Point(376, 160)
        Me.cmb_uke_tanto_1.Name = "cmb_uke_tanto_1"
        Me.cmb_uke_tanto_1.Size = New System.Drawing.Size(177, 20)
        Me.cmb_uke_tanto_1.TabIndex = 244
        '
        'cmb_eigyo_tanto_1
        '
        Me.cmb_eigyo_tanto_1.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cmb_eigyo_tanto_1.FormattingEnabled = True
        Me.cmb_eigyo_tanto_1.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.cmb_eigyo_tanto_1.Location = New System.Drawing.Point(377, 117)
        Me.cmb_eigyo_tanto_1.Name = "cmb_eigyo_tanto_1"
        Me.cmb_eigyo_tanto_1.Size = New System.Drawing.Size(177, 20)
        Me.cmb_eigyo_tanto_1.TabIndex = 243
        '
        'lbl_contract_day_4
        '
        Me.lbl_contract_day_4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_contract_day_4.Location = New System.Drawing.Point(351, 320)
        Me.lbl_contract_day_4.Name = "lbl_contract_day_4"
        Me.lbl_contract_day_4.Size = New System.Drawing.Size(15, 20)
        Me.lbl_contract_day_4.TabIndex = 242
        Me.lbl_contract_day_4.Text = "日"
        Me.lbl_contract_day_4.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_contract_month_4
        '
        Me.lbl_contract_month_4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_contract_month_4.Location = New System.Drawing.Point(293, 320)
        Me.lbl_contract_month_4.Name = "lbl_contract_month_4"
        Me.lbl_contract_month_4.Size = New System.Drawing.Size(16, 20)
        Me.lbl_contract_month_4.TabIndex = 241
        Me.lbl_contract_month_4.Text = "月"
        Me.lbl_contract_month_4.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_contract_year_4
        '
        Me.lbl_contract_year_4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_contract_year_4.Location = New System.Drawing.Point(237, 320)
        Me.lbl_contract_year_4.Name = "lbl_contract_year_4"
        Me.lbl_contract_year_4.Size = New System.Drawing.Size(16, 20)
        Me.lbl_contract_year_4.TabIndex = 240
        Me.lbl_contract_year_4.Text = "年"
        Me.lbl_contract_year_4.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'cmb_contract_day_4
        '
        Me.cmb_contract_day_4.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmb_contract_day_4.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cmb_contract_day_4.Items.AddRange(New Object() {"", "01", "02", "03", "04", "05", "06", "07", "08", "09", "10", "11", "12", "13", "14", "15", "16", "17", "18", "19", "20", "21", "22", "23", "24", "25", "26", "27", "28", "29", "30", "31"})
        Me.cmb_contract_day_4.Location = New System.Drawing.Point(310, 320)
        Me.cmb_contract_day_4.Name = "cmb_contract_day_4"
        Me.cmb_contract_day_4.Size = New System.Drawing.Size(40, 20)
        Me.cmb_contract_day_4.TabIndex = 239
        '
        'cmb_contract_month_4
        '
        Me.cmb_contract_month_4.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmb_contract_month_4.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cmb_contract_month_4.Items.AddRange(New Object() {"", "01", "02", "03", "04", "05", "06", "07", "08", "09", "10", "11", "12"})
        Me.cmb_contract_month_4.Location = New System.Drawing.Point(253, 320)
        Me.cmb_contract_month_4.Name = "cmb_contract_month_4"
        Me.cmb_contract_month_4.Size = New System.Drawing.Size(40, 20)
        Me.cmb_contract_month_4.TabIndex = 238
        '
        'cmb_contract_year_4
        '
        Me.cmb_contract_year_4.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmb_contract_year_4.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cmb_contract_year_4.Items.AddRange(New Object() {"1900", "1901", "1902", "1903", "1904", "1905", "1906", "1907", "1908", "1909", "1910", "1911", "1912", "1913", "1914", "1915", "1916", "1917", "1918", "1919", "1920", "1921", "1922", "1923", "1924", "1925", "1926", "1927", "1928", "1929", "1930", "1931", "1932", "1933", "1934", "1935", "1936", "1937", "1938", "1939", "1940", "1941", "1942", "1943", "1944", "1945", "1946", "1947", "1948", "1949", "1950", "1951", "19" & _
                "52", "1953", "1954", "1955", "1956", "1957", "1958", "1959", "1960", "1961", "1962", "1963", "1964", "1965", "1966", "1967", "1968", "1969", "1970", "1971", "1972", "1973", "1974", "1975", "1976", "1977", "1978", "1979", "1980", "1981", "1982", "1983", "1984", "1985", "1986", "1987", "1988", "1989", "1990", "1991", "1992", "1993", "1994", "1995", "1996", "1997", "1998", "1999", "2000", "2001", "2002", "2003", "2004", "2005", "2006", "2007"})
        Me.cmb_contract_year_4.Location = New System.Drawing.Point(189, 320)
        Me.cmb_contract_year_4.Name = "cmb_contract_year_4"
        Me.cmb_contract_year_4.Size = New System.Drawing.Size(47, 20)
        Me.cmb_contract_year_4.TabIndex = 237
        '
        'cmb_status_4
        '
        Me.cmb_status_4.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmb_status_4.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cmb_status_4.Items.AddRange(New Object() {"折衝中", "逸注"})
        Me.cmb_status_4.Location = New System.Drawing.Point(189, 342)
        Me.cmb_status_4.Name = "cmb_status_4"
        Me.cmb_status_4.Size = New System.Drawing.Size(177, 20)
        Me.cmb_status_4.TabIndex = 236
        '
        'cmb_estimator_4
        '
        Me.cmb_estimator_4.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cmb_estimator_4.FormattingEnabled = True
        Me.cmb_estimator_4.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.cmb_estimator_4.Location = New System.Drawing.Point(189, 368)
        Me.cmb_estimator_4.Name = "cmb_estimator_4"
        Me.cmb_estimator_4.Size = New System.Drawing.Size(177, 20)
        Me.cmb_estimator_4.TabIndex = 235
        '
        'txt_contract_money_4
        '
        Me.txt_contract_money_4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt_contract_money_4.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txt_contract_money_4.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txt_contract_money_4.LmitType = LimitTextBox.num_LmitType.NUMERIC
        Me.txt_contract_money_4.Location = New System.Drawing.Point(189, 298)
        Me.txt_contract_money_4.MaxLength = 8
        Me.txt_contract_money_4.Name = "txt_contract_money_4"
        Me.txt_contract_money_4.Size = New System.Drawing.Size(177, 19)
        Me.txt_contract_money_4.TabIndex = 234
        Me.txt_contract_money_4.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txt_estimated_money_4
        '
        Me.txt_estimated_money_4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt_estimated_money_4.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txt_estimated_money_4.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txt_estimated_money_4.LmitType = LimitTextBox.num_LmitType.NUMERIC
        Me.txt_estimated_money_4.Location = New System.Drawing.Point(189, 277)
        Me.txt_estimated_money_4.MaxLength = 8
        Me.txt_estimated_money_4.Name = "txt_estimated_money_4"
        Me.txt_estimated_money_4.Size = New System.Drawing.Size(177, 19)
        Me.txt_estimated_money_4.TabIndex = 233
        Me.txt_estimated_money_4.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txt_construction_name_4
        '
        Me.txt_construction_name_4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt_construction_name_4.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txt_construction_name_4.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.txt_construction_name_4.Location = New System.Drawing.Point(189, 257)
        Me.txt_construction_name_4.MaxLength = 50
        Me.txt_construction_name_4.Name = "txt_construction_name_4"
        Me.txt_construction_name_4.Size = New System.Drawing.Size(177, 19)
        Me.txt_construction_name_4.TabIndex = 232
        '
        'lbl_contract_day_3
        '
        Me.lbl_contract_day_3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_contract_day_3.Location = New System.Drawing.Point(170, 323)
        Me.lbl_contract_day_3.Name = "lbl_contract_day_3"
        Me.lbl_contract_day_3.Size = New System.Drawing.Size(15, 20)
        Me.lbl_contract_day_3.TabIndex = 231
        Me.lbl_contract_day_3.Text = "日"
        Me.lbl_contract_day_3.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_contract_month_3
        '
        Me.lbl_contract_month_3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_contract_month_3.Location = New System.Drawing.Point(112, 323)
        Me.lbl_contract_month_3.Name = "lbl_contract_month_3"
        Me.lbl_contract_month_3.Size = New System.Drawing.Size(16, 20)
        Me.lbl_contract_month_3.TabIndex = 230
        Me.lbl_contract_month_3.Text = "月"
        Me.lbl_contract_month_3.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_contract_year_3
        '
        Me.lbl_contract_year_3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_contract_year_3.Location = New System.Drawing.Point(56, 323)
        Me.lbl_contract_year_3.Name = "lbl_contract_year_3"
        Me.lbl_contract_year_3.Size = New System.Drawing.Size(16, 20)
        Me.lbl_contract_year_3.TabIndex = 229
        Me.lbl_contract_year_3.Text = "年"
        Me.lbl_contract_year_3.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'cmb_contract_day_3
        '
        Me.cmb_contract_day_3.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmb_contract_day_3.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cmb_contract_day_3.Items.AddRange(New Object() {"", "01", "02", "03", "04", "05", "06", "07", "08", "09", "10", "11", "12", "13", "14", "15", "16", "17", "18", "19", "20", "21", "22", "23", "24", "25", "26", "27", "28", "29", "30", "31"})
        Me.cmb_contract_day_3.Location = New System.Drawing.Point(129, 323)
        Me.cmb_contract_day_3.Name = "cmb_contract_day_3"
        Me.cmb_contract_day_3.Size = New System.Drawing.Size(40, 20)
        Me.cmb_contract_day_3.TabIndex = 228
        '
        'cmb_contract_month_3
        '
        Me.cmb_contract_month_3.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmb_contract_month_3.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cmb_contract_month_3.Items.AddRange(New Object() {"", "01", "02", "03", "04", "05", "06", "07", "08", "09", "10", "11", "12"})
        Me.cmb_contract_month_3.Location = New System.Drawing.Point(72, 323)
        Me.cmb_contract_month_3.Name = "cmb_contract_month_3"
        Me.cmb_contract_month_3.Size = New System.Drawing.Size(40, 20)
        Me.cmb_contract_month_3.TabIndex = 227
        '
        'cmb_contract_year_3
        '
        Me.cmb_contract_year_3.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmb_contract_year_3.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cmb_contract_year_3.Items.AddRange(New Object() {"1900", "1901", "1902", "1903", "1904", "1905", "1906", "1907", "1908", "1909", "1910", "1911", "1912", "1913", "1914", "1915", "1916", "1917", "1918", "1919", "1920", "1921", "1922", "1923", "1924", "1925", "1926", "1927", "1928", "1929", "1930", "1931", "1932", "1933", "1934", "1935", "1936", "1937", "1938", "1939", "1940", "1941", "1942", "1943", "1944", "1945", "1946", "1947", "1948", "1949", "1950", "1951", "19" & _
                "52", "1953", "1954", "1955", "1956", "1957", "1958", "1959", "1960", "1961", "1962", "1963", "1964", "1965", "1966", "1967", "1968", "1969", "1970", "1971", "1972", "1973", "1974", "1975", "1976", "1977", "1978", "1979", "1980", "1981", "1982", "1983", "1984", "1985", "1986", "1987", "1988", "1989", "1990", "1991", "1992", "1993", "1994", "1995", "1996", "1997", "1998", "1999", "2000", "2001", "2002", "2003", "2004", "2005", "2006", "2007"})
        Me.cmb_contract_year_3.Location = New System.Drawing.Point(8, 323)
        Me.cmb_contract_year_3.Name = "cmb_contract_year_3"
        Me.cmb_contract_year_3.Size = New System.Drawing.Size(47, 20)
        Me.cmb_contract_year_3.TabIndex = 226
        '
        'cmb_status_3
        '
        Me.cmb_status_3.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmb_status_3.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cmb_status_3.Items.AddRange(New Object() {"折衝中", "逸注"})
        Me.cmb_status_3.Location = New System.Drawing.Point(8, 346)
        Me.cmb_status_3.Name = "cmb_status_3"
        Me.cmb_status_3.Size = New System.Drawing.Size(177, 20)
        Me.cmb_status_3.TabIndex = 225
        '
        'cmb_estimator_3
        '
        Me.cmb_estimator_3.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cmb_estimator_3.FormattingEnabled = True
        Me.cmb_estimator_3.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.cmb_estimator_3.Location = New System.Drawing.Point(8, 369)
        Me.cmb_estimator_3.Name = "cmb_estimator_3"
        Me.cmb_estimator_3.Size = New System.Drawing.Size(177, 20)
        Me.cmb_estimator_3.TabIndex = 224
        '
        'txt_contract_money_3
        '
        Me.txt_contract_money_3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt_contract_money_3.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txt_contract_money_3.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txt_contract_money_3.LmitType = LimitTextBox.num_LmitType.NUMERIC
        Me.txt_contract_money_3.Location = New System.Drawing.Point(8, 302)
        Me.txt_contract_money_3.MaxLength = 8
        Me.txt_contract_money_3.Name = "txt_contract_money_3"
        Me.txt_contract_money_3.Size = New System.Drawing.Size(177, 19)
        Me.txt_contract_money_3.TabIndex = 223
        Me.txt_contract_money_3.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txt_estimated_money_3
        '
        Me.txt_estimated_money_3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt_estimated_money_3.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txt_estimated_money_3.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txt_estimated_money_3.LmitType = LimitTextBox.num_LmitType.NUMERIC
        Me.txt_estimated_money_3.Location = New System.Drawing.Point(8, 281)
        Me.txt_estimated_money_3.MaxLength = 8
        Me.txt_estimated_money_3.Name = "txt_estimated_money_3"
        Me.txt_estimated_money_3.Size = New System.Drawing.Size(177, 19)
        Me.txt_estimated_money_3.TabIndex = 222
        Me.txt_estimated_money_3.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txt_construction_name_3
        '
        Me.txt_construction_name_3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt_construction_name_3.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txt_construction_name_3.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.txt_construction_name_3.Location = New System.Drawing.Point(8, 260)
    End Sub

End Class
