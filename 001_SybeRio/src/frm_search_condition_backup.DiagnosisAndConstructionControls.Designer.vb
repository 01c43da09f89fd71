Partial Class frm_search_condition_backup
    Inherits System.Windows.Forms.Form

    'メモ: 以下のプロシージャは Windows フォーム デザイナで必要です。
    'Windows フォームデザイナを使用して変更できます。  
    'コード エディタを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart9()
        Me.cmb_diagnosis_day_4.Items.AddRange(New Object() {"", "01", "02", "03", "04", "05", "06", "07", "08", "09", "10", "11", "12", "13", "14", "15", "16", "17", "18", "19", "20", "21", "22", "23", "24", "25", "26", "27", "28", "29", "30", "31"})
        Me.cmb_diagnosis_day_4.Location = New System.Drawing.Point(344, 205)
        Me.cmb_diagnosis_day_4.Name = "cmb_diagnosis_day_4"
        Me.cmb_diagnosis_day_4.Size = New System.Drawing.Size(38, 20)
        Me.cmb_diagnosis_day_4.TabIndex = 208
        '
        'cmb_diagnosis_month_4
        '
        Me.cmb_diagnosis_month_4.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmb_diagnosis_month_4.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cmb_diagnosis_month_4.Items.AddRange(New Object() {"", "01", "02", "03", "04", "05", "06", "07", "08", "09", "10", "11", "12"})
        Me.cmb_diagnosis_month_4.Location = New System.Drawing.Point(288, 205)
        Me.cmb_diagnosis_month_4.Name = "cmb_diagnosis_month_4"
        Me.cmb_diagnosis_month_4.Size = New System.Drawing.Size(39, 20)
        Me.cmb_diagnosis_month_4.TabIndex = 207
        '
        'cmb_diagnosis_year_4
        '
        Me.cmb_diagnosis_year_4.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmb_diagnosis_year_4.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cmb_diagnosis_year_4.Items.AddRange(New Object() {"1900", "1901", "1902", "1903", "1904", "1905", "1906", "1907", "1908", "1909", "1910", "1911", "1912", "1913", "1914", "1915", "1916", "1917", "1918", "1919", "1920", "1921", "1922", "1923", "1924", "1925", "1926", "1927", "1928", "1929", "1930", "1931", "1932", "1933", "1934", "1935", "1936", "1937", "1938", "1939", "1940", "1941", "1942", "1943", "1944", "1945", "1946", "1947", "1948", "1949", "1950", "1951", "1952", "1953", "1954", "1955", "1956", "1957", "1958", "1959", "1960", "1961", "1962", "1963", "1964", "1965", "1966", "1967", "1968", "1969", "1970", "1971", "1972", "1973", "1974", "1975", "1976", "1977", "1978", "1979", "1980", "1981", "1982", "1983", "1984", "1985", "1986", "1987", "1988", "1989", "1990", "1991", "1992", "1993", "1994", "1995", "1996", "1997", "1998", "1999", "2000", "2001", "2002", "2003", "2004", "2005", "2006", "2007"})
        Me.cmb_diagnosis_year_4.Location = New System.Drawing.Point(220, 205)
        Me.cmb_diagnosis_year_4.Name = "cmb_diagnosis_year_4"
        Me.cmb_diagnosis_year_4.Size = New System.Drawing.Size(50, 20)
        Me.cmb_diagnosis_year_4.TabIndex = 206
        '
        'cmb_diagnosis_div2_4
        '
        Me.cmb_diagnosis_div2_4.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmb_diagnosis_div2_4.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cmb_diagnosis_div2_4.Location = New System.Drawing.Point(309, 253)
        Me.cmb_diagnosis_div2_4.Name = "cmb_diagnosis_div2_4"
        Me.cmb_diagnosis_div2_4.Size = New System.Drawing.Size(88, 20)
        Me.cmb_diagnosis_div2_4.TabIndex = 211
        '
        'cmb_diagnosis_div1_4
        '
        Me.cmb_diagnosis_div1_4.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmb_diagnosis_div1_4.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cmb_diagnosis_div1_4.Location = New System.Drawing.Point(220, 253)
        Me.cmb_diagnosis_div1_4.Name = "cmb_diagnosis_div1_4"
        Me.cmb_diagnosis_div1_4.Size = New System.Drawing.Size(88, 20)
        Me.cmb_diagnosis_div1_4.TabIndex = 210
        '
        'cmb_diagnosis_person_4
        '
        Me.cmb_diagnosis_person_4.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cmb_diagnosis_person_4.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.cmb_diagnosis_person_4.Location = New System.Drawing.Point(220, 231)
        Me.cmb_diagnosis_person_4.Name = "cmb_diagnosis_person_4"
        Me.cmb_diagnosis_person_4.Size = New System.Drawing.Size(177, 20)
        Me.cmb_diagnosis_person_4.TabIndex = 209
        '
        'lbl_diagnosis_day_2
        '
        Me.lbl_diagnosis_day_2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_diagnosis_day_2.Location = New System.Drawing.Point(178, 206)
        Me.lbl_diagnosis_day_2.Name = "lbl_diagnosis_day_2"
        Me.lbl_diagnosis_day_2.Size = New System.Drawing.Size(16, 20)
        Me.lbl_diagnosis_day_2.TabIndex = 205
        Me.lbl_diagnosis_day_2.Text = "日"
        Me.lbl_diagnosis_day_2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_diagnosis_month_2
        '
        Me.lbl_diagnosis_month_2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_diagnosis_month_2.Location = New System.Drawing.Point(127, 206)
        Me.lbl_diagnosis_month_2.Name = "lbl_diagnosis_month_2"
        Me.lbl_diagnosis_month_2.Size = New System.Drawing.Size(16, 20)
        Me.lbl_diagnosis_month_2.TabIndex = 204
        Me.lbl_diagnosis_month_2.Text = "月"
        Me.lbl_diagnosis_month_2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_diagnosis_year_2
        '
        Me.lbl_diagnosis_year_2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_diagnosis_year_2.Location = New System.Drawing.Point(70, 206)
        Me.lbl_diagnosis_year_2.Name = "lbl_diagnosis_year_2"
        Me.lbl_diagnosis_year_2.Size = New System.Drawing.Size(16, 20)
        Me.lbl_diagnosis_year_2.TabIndex = 203
        Me.lbl_diagnosis_year_2.Text = "年"
        Me.lbl_diagnosis_year_2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'cmb_diagnosis_day_2
        '
        Me.cmb_diagnosis_day_2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmb_diagnosis_day_2.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cmb_diagnosis_day_2.Items.AddRange(New Object() {"", "01", "02", "03", "04", "05", "06", "07", "08", "09", "10", "11", "12", "13", "14", "15", "16", "17", "18", "19", "20", "21", "22", "23", "24", "25", "26", "27", "28", "29", "30", "31"})
        Me.cmb_diagnosis_day_2.Location = New System.Drawing.Point(143, 206)
        Me.cmb_diagnosis_day_2.Name = "cmb_diagnosis_day_2"
        Me.cmb_diagnosis_day_2.Size = New System.Drawing.Size(38, 20)
        Me.cmb_diagnosis_day_2.TabIndex = 199
        '
        'cmb_diagnosis_month_2
        '
        Me.cmb_diagnosis_month_2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmb_diagnosis_month_2.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cmb_diagnosis_month_2.Items.AddRange(New Object() {"", "01", "02", "03", "04", "05", "06", "07", "08", "09", "10", "11", "12"})
        Me.cmb_diagnosis_month_2.Location = New System.Drawing.Point(87, 206)
        Me.cmb_diagnosis_month_2.Name = "cmb_diagnosis_month_2"
        Me.cmb_diagnosis_month_2.Size = New System.Drawing.Size(39, 20)
        Me.cmb_diagnosis_month_2.TabIndex = 198
        '
        'cmb_diagnosis_year_2
        '
        Me.cmb_diagnosis_year_2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmb_diagnosis_year_2.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cmb_diagnosis_year_2.Items.AddRange(New Object() {"1900", "1901", "1902", "1903", "1904", "1905", "1906", "1907", "1908", "1909", "1910", "1911", "1912", "1913", "1914", "1915", "1916", "1917", "1918", "1919", "1920", "1921", "1922", "1923", "1924", "1925", "1926", "1927", "1928", "1929", "1930", "1931", "1932", "1933", "1934", "1935", "1936", "1937", "1938", "1939", "1940", "1941", "1942", "1943", "1944", "1945", "1946", "1947", "1948", "1949", "1950", "1951", "1952", "1953", "1954", "1955", "1956", "1957", "1958", "1959", "1960", "1961", "1962", "1963", "1964", "1965", "1966", "1967", "1968", "1969", "1970", "1971", "1972", "1973", "1974", "1975", "1976", "1977", "1978", "1979", "1980", "1981", "1982", "1983", "1984", "1985", "1986", "1987", "1988", "1989", "1990", "1991", "1992", "1993", "1994", "1995", "1996", "1997", "1998", "1999", "2000", "2001", "2002", "2003", "2004", "2005", "2006", "2007"})
        Me.cmb_diagnosis_year_2.Location = New System.Drawing.Point(19, 206)
        Me.cmb_diagnosis_year_2.Name = "cmb_diagnosis_year_2"
        Me.cmb_diagnosis_year_2.Size = New System.Drawing.Size(50, 20)
        Me.cmb_diagnosis_year_2.TabIndex = 197
        '
        'cmb_diagnosis_div2_2
        '
        Me.cmb_diagnosis_div2_2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmb_diagnosis_div2_2.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cmb_diagnosis_div2_2.Location = New System.Drawing.Point(107, 252)
        Me.cmb_diagnosis_div2_2.Name = "cmb_diagnosis_div2_2"
        Me.cmb_diagnosis_div2_2.Size = New System.Drawing.Size(88, 20)
        Me.cmb_diagnosis_div2_2.TabIndex = 202
        '
        'cmb_diagnosis_div1_2
        '
        Me.cmb_diagnosis_div1_2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmb_diagnosis_div1_2.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cmb_diagnosis_div1_2.Location = New System.Drawing.Point(19, 252)
        Me.cmb_diagnosis_div1_2.Name = "cmb_diagnosis_div1_2"
        Me.cmb_diagnosis_div1_2.Size = New System.Drawing.Size(88, 20)
        Me.cmb_diagnosis_div1_2.TabIndex = 201
        '
        'cmb_diagnosis_person_2
        '
        Me.cmb_diagnosis_person_2.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cmb_diagnosis_person_2.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.cmb_diagnosis_person_2.Location = New System.Drawing.Point(19, 230)
        Me.cmb_diagnosis_person_2.Name = "cmb_diagnosis_person_2"
        Me.cmb_diagnosis_person_2.Size = New System.Drawing.Size(177, 20)
        Me.cmb_diagnosis_person_2.TabIndex = 200
        '
        'lbl_diagnosis_day_3
        '
        Me.lbl_diagnosis_day_3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_diagnosis_day_3.Location = New System.Drawing.Point(379, 125)
        Me.lbl_diagnosis_day_3.Name = "lbl_diagnosis_day_3"
        Me.lbl_diagnosis_day_3.Size = New System.Drawing.Size(16, 20)
        Me.lbl_diagnosis_day_3.TabIndex = 196
        Me.lbl_diagnosis_day_3.Text = "日"
        Me.lbl_diagnosis_day_3.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_diagnosis_month_3
        '
        Me.lbl_diagnosis_month_3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_diagnosis_month_3.Location = New System.Drawing.Point(328, 125)
        Me.lbl_diagnosis_month_3.Name = "lbl_diagnosis_month_3"
        Me.lbl_diagnosis_month_3.Size = New System.Drawing.Size(16, 20)
        Me.lbl_diagnosis_month_3.TabIndex = 195
        Me.lbl_diagnosis_month_3.Text = "月"
        Me.lbl_diagnosis_month_3.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_diagnosis_year_3
        '
        Me.lbl_diagnosis_year_3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_diagnosis_year_3.Location = New System.Drawing.Point(271, 125)
        Me.lbl_diagnosis_year_3.Name = "lbl_diagnosis_year_3"
        Me.lbl_diagnosis_year_3.Size = New System.Drawing.Size(16, 20)
        Me.lbl_diagnosis_year_3.TabIndex = 194
        Me.lbl_diagnosis_year_3.Text = "年"
        Me.lbl_diagnosis_year_3.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'cmb_diagnosis_day_3
        '
        Me.cmb_diagnosis_day_3.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmb_diagnosis_day_3.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cmb_diagnosis_day_3.Items.AddRange(New Object() {"", "01", "02", "03", "04", "05", "06", "07", "08", "09", "10", "11", "12", "13", "14", "15", "16", "17", "18", "19", "20", "21", "22", "23", "24", "25", "26", "27", "28", "29", "30", "31"})
        Me.cmb_diagnosis_day_3.Location = New System.Drawing.Point(344, 125)
        Me.cmb_diagnosis_day_3.Name = "cmb_diagnosis_day_3"
        Me.cmb_diagnosis_day_3.Size = New System.Drawing.Size(38, 20)
        Me.cmb_diagnosis_day_3.TabIndex = 190
        '
        'cmb_diagnosis_month_3
        '
        Me.cmb_diagnosis_month_3.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmb_diagnosis_month_3.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cmb_diagnosis_month_3.Items.AddRange(New Object() {"", "01", "02", "03", "04", "05", "06", "07", "08", "09", "10", "11", "12"})
        Me.cmb_diagnosis_month_3.Location = New System.Drawing.Point(288, 125)
        Me.cmb_diagnosis_month_3.Name = "cmb_diagnosis_month_3"
        Me.cmb_diagnosis_month_3.Size = New System.Drawing.Size(39, 20)
        Me.cmb_diagnosis_month_3.TabIndex = 189
        '
        'cmb_diagnosis_year_3
        '
        Me.cmb_diagnosis_year_3.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmb_diagnosis_year_3.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cmb_diagnosis_year_3.Items.AddRange(New Object() {"1900", "1901", "1902", "1903", "1904", "1905", "1906", "1907", "1908", "1909", "1910", "1911", "1912", "1913", "1914", "1915", "1916", "1917", "1918", "1919", "1920", "1921", "1922", "1923", "1924", "1925", "1926", "1927", "1928", "1929", "1930", "1931", "1932", "1933", "1934", "1935", "1936", "1937", "1938", "1939", "1940", "1941", "1942", "1943", "1944", "1945", "1946", "1947", "1948", "1949", "1950", "1951", "1952", "1953", "1954", "1955", "1956", "1957", "1958", "1959", "1960", "1961", "1962", "1963", "1964", "1965", "1966", "1967", "1968", "1969", "1970", "1971", "1972", "1973", "1974", "1975", "1976", "1977", "1978", "1979", "1980", "1981", "1982", "1983", "1984", "1985", "1986", "1987", "1988", "1989", "1990", "1991", "1992", "1993", "1994", "1995", "1996", "1997", "1998", "1999", "2000", "2001", "2002", "2003", "2004", "2005", "2006", "2007"})
        Me.cmb_diagnosis_year_3.Location = New System.Drawing.Point(220, 125)
        Me.cmb_diagnosis_year_3.Name = "cmb_diagnosis_year_3"
        Me.cmb_diagnosis_year_3.Size = New System.Drawing.Size(50, 20)
        Me.cmb_diagnosis_year_3.TabIndex = 188
        '
        'cmb_diagnosis_div2_3
        '
        Me.cmb_diagnosis_div2_3.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmb_diagnosis_div2_3.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cmb_diagnosis_div2_3.Location = New System.Drawing.Point(309, 173)
        Me.cmb_diagnosis_div2_3.Name = "cmb_diagnosis_div2_3"
        Me.cmb_diagnosis_div2_3.Size = New System.Drawing.Size(88, 20)
        Me.cmb_diagnosis_div2_3.TabIndex = 193
        '
        'cmb_diagnosis_div1_3
        '
        Me.cmb_diagnosis_div1_3.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmb_diagnosis_div1_3.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cmb_diagnosis_div1_3.Location = New System.Drawing.Point(220, 173)
        Me.cmb_diagnosis_div1_3.Name = "cmb_diagnosis_div1_3"
        Me.cmb_diagnosis_div1_3.Size = New System.Drawing.Size(88, 20)
        Me.cmb_diagnosis_div1_3.TabIndex = 192
        '
        'cmb_diagnosis_person_3
        '
        Me.cmb_diagnosis_person_3.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cmb_diagnosis_person_3.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.cmb_diagnosis_person_3.Location = New System.Drawing.Point(220, 151)
        Me.cmb_diagnosis_person_3.Name = "cmb_diagnosis_person_3"
        Me.cmb_diagnosis_person_3.Size = New System.Drawing.Size(177, 20)
        Me.cmb_diagnosis_person_3.TabIndex = 191
        '
        'lbl_diagnosis_day_1
        '
        Me.lbl_diagnosis_day_1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_diagnosis_day_1.Location = New System.Drawing.Point(178, 125)
        Me.lbl_diagnosis_day_1.Name = "lbl_diagnosis_day_1"
        Me.lbl_diagnosis_day_1.Size = New System.Drawing.Size(16, 20)
        Me.lbl_diagnosis_day_1.TabIndex = 187
        Me.lbl_diagnosis_day_1.Text = "日"
        Me.lbl_diagnosis_day_1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_diagnosis_month_1
        '
        Me.lbl_diagnosis_month_1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_diagnosis_month_1.Location = New System.Drawing.Point(127, 125)
        Me.lbl_diagnosis_month_1.Name = "lbl_diagnosis_month_1"
        Me.lbl_diagnosis_month_1.Size = New System.Drawing.Size(16, 20)
        Me.lbl_diagnosis_month_1.TabIndex = 186
        Me.lbl_diagnosis_month_1.Text = "月"
        Me.lbl_diagnosis_month_1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_diagnosis_year_1
        '
        Me.lbl_diagnosis_year_1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_diagnosis_year_1.Location = New System.Drawing.Point(70, 125)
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
        Me.cmb_diagnosis_day_1.Location = New System.Drawing.Point(143, 125)
        Me.cmb_diagnosis_day_1.Name = "cmb_diagnosis_day_1"
        Me.cmb_diagnosis_day_1.Size = New System.Drawing.Size(38, 20)
        Me.cmb_diagnosis_day_1.TabIndex = 181
        '
        'cmb_diagnosis_month_1
        '
        Me.cmb_diagnosis_month_1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmb_diagnosis_month_1.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cmb_diagnosis_month_1.Items.AddRange(New Object() {"", "01", "02", "03", "04", "05", "06", "07", "08", "09", "10", "11", "12"})
        Me.cmb_diagnosis_month_1.Location = New System.Drawing.Point(87, 125)
        Me.cmb_diagnosis_month_1.Name = "cmb_diagnosis_month_1"
        Me.cmb_diagnosis_month_1.Size = New System.Drawing.Size(39, 20)
        Me.cmb_diagnosis_month_1.TabIndex = 180
        '
        'cmb_diagnosis_year_1
        '
        Me.cmb_diagnosis_year_1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmb_diagnosis_year_1.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cmb_diagnosis_year_1.Items.AddRange(New Object() {"1900", "1901", "1902", "1903", "1904", "1905", "1906", "1907", "1908", "1909", "1910", "1911", "1912", "1913", "1914", "1915", "1916", "1917", "1918", "1919", "1920", "1921", "1922", "1923", "1924", "1925", "1926", "1927", "1928", "1929", "1930", "1931", "1932", "1933", "1934", "1935", "1936", "1937", "1938", "1939", "1940", "1941", "1942", "1943", "1944", "1945", "1946", "1947", "1948", "1949", "1950", "1951", "1952", "1953", "1954", "1955", "1956", "1957", "1958", "1959", "1960", "1961", "1962", "1963", "1964", "1965", "1966", "1967", "1968", "1969", "1970", "1971", "1972", "1973", "1974", "1975", "1976", "1977", "1978", "1979", "1980", "1981", "1982", "1983", "1984", "1985", "1986", "1987", "1988", "1989", "1990", "1991", "1992", "1993", "1994", "1995", "1996", "1997", "1998", "1999", "2000", "2001", "2002", "2003", "2004", "2005", "2006", "2007"})
        Me.cmb_diagnosis_year_1.Location = New System.Drawing.Point(19, 125)
        Me.cmb_diagnosis_year_1.Name = "cmb_diagnosis_year_1"
        Me.cmb_diagnosis_year_1.Size = New System.Drawing.Size(50, 20)
        Me.cmb_diagnosis_year_1.TabIndex = 179
        '
        'cmb_diagnosis_div2_1
        '
        Me.cmb_diagnosis_div2_1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmb_diagnosis_div2_1.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cmb_diagnosis_div2_1.Location = New System.Drawing.Point(107, 173)
        Me.cmb_diagnosis_div2_1.Name = "cmb_diagnosis_div2_1"
        Me.cmb_diagnosis_div2_1.Size = New System.Drawing.Size(88, 20)
        Me.cmb_diagnosis_div2_1.TabIndex = 184
        '
        'cmb_diagnosis_div1_1
        '
        Me.cmb_diagnosis_div1_1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmb_diagnosis_div1_1.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cmb_diagnosis_div1_1.Location = New System.Drawing.Point(19, 173)
        Me.cmb_diagnosis_div1_1.Name = "cmb_diagnosis_div1_1"
        Me.cmb_diagnosis_div1_1.Size = New System.Drawing.Size(88, 20)
        Me.cmb_diagnosis_div1_1.TabIndex = 183
        '
        'cmb_diagnosis_person_1
        '
        Me.cmb_diagnosis_person_1.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cmb_diagnosis_person_1.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.cmb_diagnosis_person_1.Location = New System.Drawing.Point(19, 151)
        Me.cmb_diagnosis_person_1.Name = "cmb_diagnosis_person_1"
        Me.cmb_diagnosis_person_1.Size = New System.Drawing.Size(177, 20)
        Me.cmb_diagnosis_person_1.TabIndex = 182
        '
        'cmb_diagnosis_Condition4
        '
        Me.cmb_diagnosis_Condition4.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmb_diagnosis_Condition4.Enabled = False
        Me.cmb_diagnosis_Condition4.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cmb_diagnosis_Condition4.Items.AddRange(New Object() {"を含む", "を含まない", "である", "でない", "以上", "以下"})
        Me.cmb_diagnosis_Condition4.Location = New System.Drawing.Point(304, 85)
        Me.cmb_diagnosis_Condition4.Name = "cmb_diagnosis_Condition4"
        Me.cmb_diagnosis_Condition4.Size = New System.Drawing.Size(84, 20)
        Me.cmb_diagnosis_Condition4.TabIndex = 57
        '
        'cmb_diagnosis4
        '
        Me.cmb_diagnosis4.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmb_diagnosis4.Enabled = False
        Me.cmb_diagnosis4.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cmb_diagnosis4.Items.AddRange(New Object() {"診断日", "診断担当者", "診断項目"})
        Me.cmb_diagnosis4.Location = New System.Drawing.Point(19, 85)
        Me.cmb_diagnosis4.Name = "cmb_diagnosis4"
        Me.cmb_diagnosis4.Size = New System.Drawing.Size(105, 21)
        Me.cmb_diagnosis4.TabIndex = 55
        '
        'cmb_diagnosis_Condition3
        '
        Me.cmb_diagnosis_Condition3.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmb_diagnosis_Condition3.Enabled = False
        Me.cmb_diagnosis_Condition3.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cmb_diagnosis_Condition3.Items.AddRange(New Object() {"を含む", "を含まない", "である", "でない", "以上", "以下"})
        Me.cmb_diagnosis_Condition3.Location = New System.Drawing.Point(304, 62)
        Me.cmb_diagnosis_Condition3.Name = "cmb_diagnosis_Condition3"
        Me.cmb_diagnosis_Condition3.Size = New System.Drawing.Size(84, 20)
        Me.cmb_diagnosis_Condition3.TabIndex = 54
        '
        'cmb_diagnosis3
        '
        Me.cmb_diagnosis3.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmb_diagnosis3.Enabled = False
        Me.cmb_diagnosis3.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cmb_diagnosis3.Items.AddRange(New Object() {"診断日", "診断担当者", "診断項目"})
        Me.cmb_diagnosis3.Location = New System.Drawing.Point(19, 62)
        Me.cmb_diagnosis3.Name = "cmb_diagnosis3"
        Me.cmb_diagnosis3.Size = New System.Drawing.Size(105, 21)
        Me.cmb_diagnosis3.TabIndex = 52
        '
        'cmb_diagnosis_Condition2
        '
        Me.cmb_diagnosis_Condition2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmb_diagnosis_Condition2.Enabled = False
        Me.cmb_diagnosis_Condition2.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cmb_diagnosis_Condition2.Items.AddRange(New Object() {"を含む", "を含まない", "である", "でない", "以上", "以下"})
        Me.cmb_diagnosis_Condition2.Location = New System.Drawing.Point(304, 39)
        Me.cmb_diagnosis_Condition2.Name = "cmb_diagnosis_Condition2"
        Me.cmb_diagnosis_Condition2.Size = New System.Drawing.Size(84, 20)
        Me.cmb_diagnosis_Condition2.TabIndex = 51
        '
        'cmb_diagnosis2
        '
        Me.cmb_diagnosis2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmb_diagnosis2.Enabled = False
        Me.cmb_diagnosis2.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cmb_diagnosis2.Items.AddRange(New Object() {"診断日", "診断担当者", "診断項目"})
        Me.cmb_diagnosis2.Location = New System.Drawing.Point(19, 39)
        Me.cmb_diagnosis2.Name = "cmb_diagnosis2"
        Me.cmb_diagnosis2.Size = New System.Drawing.Size(105, 21)
        Me.cmb_diagnosis2.TabIndex = 49
        '
        'cmb_diagnosis_Condition1
        '
        Me.cmb_diagnosis_Condition1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmb_diagnosis_Condition1.Enabled = False
        Me.cmb_diagnosis_Condition1.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cmb_diagnosis_Condition1.Items.AddRange(New Object() {"を含む", "を含まない", "である", "でない", "以上", "以下"})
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
        'chk_diagnosis4
        '
        Me.chk_diagnosis4.Location = New System.Drawing.Point(4, 85)
        Me.chk_diagnosis4.Name = "chk_diagnosis4"
        Me.chk_diagnosis4.Size = New System.Drawing.Size(16, 24)
        Me.chk_diagnosis4.TabIndex = 14
        '
        'chk_diagnosis3
        '
        Me.chk_diagnosis3.Location = New System.Drawing.Point(4, 61)
        Me.chk_diagnosis3.Name = "chk_diagnosis3"
        Me.chk_diagnosis3.Size = New System.Drawing.Size(16, 24)
        Me.chk_diagnosis3.TabIndex = 13
        '
        'chk_diagnosis2
        '
        Me.chk_diagnosis2.Location = New System.Drawing.Point(4, 37)
        Me.chk_diagnosis2.Name = "chk_diagnosis2"
        Me.chk_diagnosis2.Size = New System.Drawing.Size(16, 24)
        Me.chk_diagnosis2.TabIndex = 12
        '
        'chk_diagnosis1
        '
        Me.chk_diagnosis1.Location = New System.Drawing.Point(4, 13)
        Me.chk_diagnosis1.Name = "chk_diagnosis1"
        Me.chk_diagnosis1.Size = New System.Drawing.Size(16, 24)
        Me.chk_diagnosis1.TabIndex = 11
        '
        'grp_construction
        '
        Me.grp_construction.BackColor = System.Drawing.Color.FromArgb(CType(CType(130, Byte), Integer), CType(CType(195, Byte), Integer), CType(CType(240, Byte), Integer))
        Me.grp_construction.Controls.Add(Me.cmb_construction_form_2)
        Me.grp_construction.Controls.Add(Me.cmb_construction_form_4)
        Me.grp_construction.Controls.Add(Me.cmb_construction_form_1)
        Me.grp_construction.Controls.Add(Me.cmb_construction_form_3)
        Me.grp_construction.Controls.Add(Me.cmb_delivery_month_1)
        Me.grp_construction.Controls.Add(Me.lbl_delivery_day_4)
        Me.grp_construction.Controls.Add(Me.lbl_delivery_month_4)
        Me.grp_construction.Controls.Add(Me.lbl_delivery_year_4)
        Me.grp_construction.Controls.Add(Me.cmb_delivery_day_4)
        Me.grp_construction.Controls.Add(Me.cmb_delivery_month_4)
        Me.grp_construction.Controls.Add(Me.cmb_delivery_year_4)
        Me.grp_construction.Controls.Add(Me.lbl_delivery_day_3)
        Me.grp_construction.Controls.Add(Me.lbl_delivery_month_3)
        Me.grp_construction.Controls.Add(Me.lbl_delivery_year_3)
        Me.grp_construction.Controls.Add(Me.cmb_delivery_day_3)
        Me.grp_construction.Controls.Add(Me.cmb_delivery_month_3)
        Me.grp_construction.Controls.Add(Me.cmb_delivery_year_3)
        Me.grp_construction.Controls.Add(Me.lbl_delivery_day_2)
        Me.grp_construction.Controls.Add(Me.lbl_delivery_month_2)
        Me.grp_construction.Controls.Add(Me.lbl_delivery_year_2)
        Me.grp_construction.Controls.Add(Me.cmb_delivery_day_2)
        Me.grp_construction.Controls.Add(Me.cmb_delivery_month_2)
        Me.grp_construction.Controls.Add(Me.cmb_delivery_year_2)
        Me.grp_construction.Controls.Add(Me.lbl_delivery_day_1)
        Me.grp_construction.Controls.Add(Me.lbl_delivery_month_1)
        Me.grp_construction.Controls.Add(Me.lbl_delivery_year_1)
        Me.grp_construction.Controls.Add(Me.cmb_delivery_day_1)
        Me.grp_construction.Controls.Add(Me.cmb_delivery_year_1)
        Me.grp_construction.Controls.Add(Me.cmb_contract_month_1)
        Me.grp_construction.Controls.Add(Me.cmb_uke_tanto_4)
        Me.grp_construction.Controls.Add(Me.cmb_uke_tanto_3)
        Me.grp_construction.Controls.Add(Me.cmb_uke_tanto_2)
        Me.grp_construction.Controls.Add(Me.cmb_eigyo_tanto_4)
        Me.grp_construction.Controls.Add(Me.cmb_eigyo_tanto_3)
        Me.grp_construction.Controls.Add(Me.cmb_eigyo_tanto_2)
        Me.grp_construction.Controls.Add(Me.cmb_uke_tanto_1)
        Me.grp_construction.Controls.Add(Me.cmb_eigyo_tanto_1)
        Me.grp_construction.Controls.Add(Me.lbl_contract_day_4)
        Me.grp_construction.Controls.Add(Me.lbl_contract_month_4)
        Me.grp_construction.Controls.Add(Me.lbl_contract_year_4)
        Me.grp_construction.Controls.Add(Me.cmb_contract_day_4)
        Me.grp_construction.Controls.Add(Me.cmb_contract_month_4)
        Me.grp_construction.Controls.Add(Me.cmb_contract_year_4)
        Me.grp_construction.Controls.Add(Me.cmb_status_4)
        Me.grp_construction.Controls.Add(Me.cmb_estimator_4)
        Me.grp_construction.Controls.Add(Me.txt_contract_money_4)
        Me.grp_construction.Controls.Add(Me.txt_estimated_money_4)
        Me.grp_construction.Controls.Add(Me.txt_construction_name_4)
        Me.grp_construction.Controls.Add(Me.lbl_contract_day_3)
        Me.grp_construction.Controls.Add(Me.lbl_contract_month_3)
        Me.grp_construction.Controls.Add(Me.lbl_contract_year_3)
        Me.grp_construction.Controls.Add(Me.cmb_contract_day_3)
        Me.grp_construction.Controls.Add(Me.cmb_contract_month_3)
        Me.grp_construction.Controls.Add(Me.cmb_contract_year_3)
        Me.grp_construction.Controls.Add(Me.cmb_status_3)
        Me.grp_construction.Controls.Add(Me.cmb_estimator_3)
        Me.grp_construction.Controls.Add(Me.txt_contract_money_3)
        Me.grp_construction.Controls.Add(Me.txt_estimated_money_3)
        Me.grp_construction.Controls.Add(Me.txt_construction_name_3)
        Me.grp_construction.Controls.Add(Me.cmb_status_2)
        Me.grp_construction.Controls.Add(Me.cmb_estimator_2)
        Me.grp_construction.Controls.Add(Me.txt_contract_money_2)
        Me.grp_construction.Controls.Add(Me.txt_estimated_money_2)
        Me.grp_construction.Controls.Add(Me.lbl_contract_day_2)
        Me.grp_construction.Controls.Add(Me.lbl_contract_month_2)
        Me.grp_construction.Controls.Add(Me.lbl_contract_year_2)
        Me.grp_construction.Controls.Add(Me.cmb_contract_day_2)
        Me.grp_construction.Controls.Add(Me.cmb_contract_month_2)
        Me.grp_construction.Controls.Add(Me.cmb_contract_year_2)
        Me.grp_construction.Controls.Add(Me.txt_construction_name_2)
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
        Me.grp_construction.Controls.Add(Me.cmb_construction_Condition4)
        Me.grp_construction.Controls.Add(Me.cmb_construction4)
        Me.grp_construction.Controls.Add(Me.cmb_construction_Condition3)
        Me.grp_construction.Controls.Add(Me.cmb_construction3)
        Me.grp_construction.Controls.Add(Me.cmb_construction_Condition2)
        Me.grp_construction.Controls.Add(Me.cmb_construction2)
        Me.grp_construction.Controls.Add(Me.cmb_construction_Condition1)
        Me.grp_construction.Controls.Add(Me.cmb_construction1)
        Me.grp_construction.Controls.Add(Me.chk_construction4)
        Me.grp_construction.Controls.Add(Me.chk_construction3)
        Me.grp_construction.Controls.Add(Me.chk_construction2)
        Me.grp_construction.Controls.Add(Me.chk_construction1)
        Me.grp_construction.Location = New System.Drawing.Point(16, 521)
        Me.grp_construction.Name = "grp_construction"
        Me.grp_construction.Size = New System.Drawing.Size(394, 111)
        Me.grp_construction.TabIndex = 24
        Me.grp_construction.TabStop = False
        Me.grp_construction.Text = "工事情報"
        '
        'cmb_delivery_month_1
        '
        Me.cmb_delivery_month_1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmb_delivery_month_1.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cmb_delivery_month_1.Items.AddRange(New Object() {"", "01", "02", "03", "04", "05", "06", "07", "08", "09", "10", "11", "12"})
        Me.cmb_delivery_month_1.Location = New System.Drawing.Point(440, 212)
        Me.cmb_delivery_month_1.Name = "cmb_delivery_month_1"
        Me.cmb_delivery_month_1.Size = New System.Drawing.Size(40, 20)
        Me.cmb_delivery_month_1.TabIndex = 300
        '
        'lbl_delivery_day_4
        '
        Me.lbl_delivery_day_4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_delivery_day_4.Location = New System.Drawing.Point(719, 235)
        Me.lbl_delivery_day_4.Name = "lbl_delivery_day_4"
        Me.lbl_delivery_day_4.Size = New System.Drawing.Size(15, 20)
        Me.lbl_delivery_day_4.TabIndex = 322
        Me.lbl_delivery_day_4.Text = "日"
        Me.lbl_delivery_day_4.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_delivery_month_4
        '
        Me.lbl_delivery_month_4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_delivery_month_4.Location = New System.Drawing.Point(661, 235)
        Me.lbl_delivery_month_4.Name = "lbl_delivery_month_4"
        Me.lbl_delivery_month_4.Size = New System.Drawing.Size(16, 20)
        Me.lbl_delivery_month_4.TabIndex = 321
        Me.lbl_delivery_month_4.Text = "月"
        Me.lbl_delivery_month_4.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_delivery_year_4
        '
        Me.lbl_delivery_year_4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_delivery_year_4.Location = New System.Drawing.Point(605, 235)
        Me.lbl_delivery_year_4.Name = "lbl_delivery_year_4"
        Me.lbl_delivery_year_4.Size = New System.Drawing.Size(16, 20)
        Me.lbl_delivery_year_4.TabIndex = 320
        Me.lbl_delivery_year_4.Text = "年"
        Me.lbl_delivery_year_4.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'cmb_delivery_day_4
        '
        Me.cmb_delivery_day_4.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmb_delivery_day_4.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
    End Sub
End Class
