Option Explicit On 

Imports System.Data.SqlClient
Imports MsgBox_Class

Partial Public Class frm_search_condition
    Inherits System.Windows.Forms.Form

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart3()
        '
        'btn_history_search
        '
        Me.btn_history_search.Text = "検索"
        Me.btn_history_search.UseVisualStyleBackColor = True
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
        'cmb_history_Condition1
        '
        Me.cmb_history_Condition1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmb_history_Condition1.Enabled = False
        Me.cmb_history_Condition1.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cmb_history_Condition1.Items.AddRange(New Object() {"を含む", "を含まない", "に等しい", "に等しくない", "以上", "以下"})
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
        'chk_history1
        '
        Me.chk_history1.Location = New System.Drawing.Point(4, 14)
        Me.chk_history1.Name = "chk_history1"
        Me.chk_history1.Size = New System.Drawing.Size(16, 24)
        Me.chk_history1.TabIndex = 24
        Me.chk_history1.Visible = False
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
        Me.grp_house.Controls.Add(Me.txt_House_birthday_1)
        Me.grp_house.Controls.Add(Me.btn_house_1)
        Me.grp_house.Controls.Add(Me.cmb_Condition32)
        Me.grp_house.Controls.Add(Me.cmb_Condition31)
        Me.grp_house.Controls.Add(Me.cmb_year_32)
        Me.grp_house.Controls.Add(Me.cmb_year_31)
        Me.grp_house.Controls.Add(Me.btn_house_search)
        Me.grp_house.Controls.Add(Me.txt_common_id_1)
        Me.grp_house.Controls.Add(Me.txt_house_zip_top_1)
        Me.grp_house.Controls.Add(Me.txt_house_building_area_1)
        Me.grp_house.Controls.Add(Me.txt_house_land_area_1)
        Me.grp_house.Controls.Add(Me.txt_house_parking_1)
        Me.grp_house.Controls.Add(Me.txt_house_fax_top_1)
        Me.grp_house.Controls.Add(Me.txt_house_phone_top_1)
        Me.grp_house.Controls.Add(Me.cmb_house_build_years_1)
        Me.grp_house.Controls.Add(Me.cmb_house_building_unit_1)
        Me.grp_house.Controls.Add(Me.cmb_house_land_unit_1)
        Me.grp_house.Controls.Add(Me.cmb_house_layout_1)
        Me.grp_house.Controls.Add(Me.cmb_house_building_structure_1)
        Me.grp_house.Controls.Add(Me.cmb_house_maker_1)
        Me.grp_house.Controls.Add(Me.cmb_house_building_type_1)
        Me.grp_house.Controls.Add(Me.cmb_house_Possession_1)
        Me.grp_house.Controls.Add(Me.txt_house_address2_1)
        Me.grp_house.Controls.Add(Me.txt_house_address1_1)
        Me.grp_house.Controls.Add(Me.txt_house_name_1)
        Me.grp_house.Controls.Add(Me.cmb_House_Condition1)
        Me.grp_house.Controls.Add(Me.cmb_House1)
        Me.grp_house.Controls.Add(Me.chk_House1)
        Me.grp_house.Location = New System.Drawing.Point(8, 254)
        Me.grp_house.Name = "grp_house"
        Me.grp_house.Size = New System.Drawing.Size(453, 42)
        Me.grp_house.TabIndex = 21
        Me.grp_house.TabStop = False
        Me.grp_house.Text = "物件基本情報"
        '
        'txt_House_birthday_1
        '
        Me.txt_House_birthday_1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt_House_birthday_1.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txt_House_birthday_1.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.txt_House_birthday_1.Location = New System.Drawing.Point(247, 73)
        Me.txt_House_birthday_1.MaxLength = 40
        Me.txt_House_birthday_1.Name = "txt_House_birthday_1"
        Me.txt_House_birthday_1.ReadOnly = True
        Me.txt_House_birthday_1.Size = New System.Drawing.Size(208, 19)
        Me.txt_House_birthday_1.TabIndex = 300
        Me.txt_House_birthday_1.Visible = False
        '
        'btn_house_1
        '
        Me.btn_house_1.Location = New System.Drawing.Point(385, 50)
        Me.btn_house_1.Name = "btn_house_1"
        Me.btn_house_1.Size = New System.Drawing.Size(61, 24)
        Me.btn_house_1.TabIndex = 299
        Me.btn_house_1.Text = "日付指定"
        Me.btn_house_1.UseVisualStyleBackColor = True
        Me.btn_house_1.Visible = False
        '
        'cmb_Condition32
        '
        Me.cmb_Condition32.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmb_Condition32.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cmb_Condition32.Items.AddRange(New Object() {"に等しい", "に等しくない", "以前", "以降"})
        Me.cmb_Condition32.Location = New System.Drawing.Point(198, 70)
        Me.cmb_Condition32.Name = "cmb_Condition32"
        Me.cmb_Condition32.Size = New System.Drawing.Size(84, 20)
        Me.cmb_Condition32.TabIndex = 298
        '
        'cmb_Condition31
        '
        Me.cmb_Condition31.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmb_Condition31.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cmb_Condition31.Items.AddRange(New Object() {"に等しい", "に等しくない", "以前", "以降"})
        Me.cmb_Condition31.Location = New System.Drawing.Point(198, 49)
        Me.cmb_Condition31.Name = "cmb_Condition31"
        Me.cmb_Condition31.Size = New System.Drawing.Size(84, 20)
        Me.cmb_Condition31.TabIndex = 297
        '
        'cmb_year_32
        '
        Me.cmb_year_32.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmb_year_32.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cmb_year_32.Items.AddRange(New Object() {"", "1900", "1901", "1902", "1903", "1904", "1905", "1906", "1907", "1908", "1909", "1910", "1911", "1912", "1913", "1914", "1915", "1916", "1917", "1918", "1919", "1920", "1921", "1922", "1923", "1924", "1925", "1926", "1927", "1928", "1929", "1930", "1931", "1932", "1933", "1934", "1935", "1936", "1937", "1938", "1939", "1940", "1941", "1942", "1943", "1944", "1945", "1946", "1947", "1948", "1949", "1950", "1951", "1952", "1953", "1954", "1955", "1956", "1957", "1958", "1959", "1960", "1961", "1962", "1963", "1964", "1965", "1966", "1967", "1968", "1969", "1970", "1971", "1972", "1973", "1974", "1975", "1976", "1977", "1978", "1979", "1980", "1981", "1982", "1983", "1984", "1985", "1986", "1987", "1988", "1989", "1990", "1991", "1992", "1993", "1994", "1995", "1996", "1997", "1998", "1999", "2000", "2001", "2002", "2003", "2004", "2005", "2006", "2007"})
        Me.cmb_year_32.Location = New System.Drawing.Point(144, 70)
        Me.cmb_year_32.Name = "cmb_year_32"
        Me.cmb_year_32.Size = New System.Drawing.Size(51, 20)
        Me.cmb_year_32.TabIndex = 294
        '
        'cmb_year_31
        '
        Me.cmb_year_31.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmb_year_31.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cmb_year_31.Items.AddRange(New Object() {"", "1900", "1901", "1902", "1903", "1904", "1905", "1906", "1907", "1908", "1909", "1910", "1911", "1912", "1913", "1914", "1915", "1916", "1917", "1918", "1919", "1920", "1921", "1922", "1923", "1924", "1925", "1926", "1927", "1928", "1929", "1930", "1931", "1932", "1933", "1934", "1935", "1936", "1937", "1938", "1939", "1940", "1941", "1942", "1943", "1944", "1945", "1946", "1947", "1948", "1949", "1950", "1951", "1952", "1953", "1954", "1955", "1956", "1957", "1958", "1959", "1960", "1961", "1962", "1963", "1964", "1965", "1966", "1967", "1968", "1969", "1970", "1971", "1972", "1973", "1974", "1975", "1976", "1977", "1978", "1979", "1980", "1981", "1982", "1983", "1984", "1985", "1986", "1987", "1988", "1989", "1990", "1991", "1992", "1993", "1994", "1995", "1996", "1997", "1998", "1999", "2000", "2001", "2002", "2003", "2004", "2005", "2006", "2007"})
        Me.cmb_year_31.Location = New System.Drawing.Point(144, 49)
        Me.cmb_year_31.Name = "cmb_year_31"
        Me.cmb_year_31.Size = New System.Drawing.Size(51, 20)
        Me.cmb_year_31.TabIndex = 291
        '
        'btn_house_search
        '
        Me.btn_house_search.Enabled = False
        Me.btn_house_search.Location = New System.Drawing.Point(395, 12)
        Me.btn_house_search.Name = "btn_house_search"
        Me.btn_house_search.Size = New System.Drawing.Size(52, 24)
        Me.btn_house_search.TabIndex = 280
        Me.btn_house_search.Text = "検索"
        Me.btn_house_search.UseVisualStyleBackColor = True
        '
        'txt_common_id_1
        '
        Me.txt_common_id_1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt_common_id_1.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txt_common_id_1.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txt_common_id_1.LmitType = LimitTextBox.num_LmitType.ALPHANUM
        Me.txt_common_id_1.Location = New System.Drawing.Point(25, 517)
        Me.txt_common_id_1.MaxLength = 32
        Me.txt_common_id_1.Name = "txt_common_id_1"
        Me.txt_common_id_1.Size = New System.Drawing.Size(177, 19)
        Me.txt_common_id_1.TabIndex = 257
        '
        'txt_house_zip_top_1
        '
        Me.txt_house_zip_top_1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt_house_zip_top_1.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txt_house_zip_top_1.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txt_house_zip_top_1.LmitType = LimitTextBox.num_LmitType.ZIP
        Me.txt_house_zip_top_1.Location = New System.Drawing.Point(25, 178)
        Me.txt_house_zip_top_1.MaxLength = 8
        Me.txt_house_zip_top_1.Name = "txt_house_zip_top_1"
        Me.txt_house_zip_top_1.Size = New System.Drawing.Size(177, 19)
        Me.txt_house_zip_top_1.TabIndex = 96
        '
        'txt_house_building_area_1
        '
        Me.txt_house_building_area_1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt_house_building_area_1.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txt_house_building_area_1.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txt_house_building_area_1.LmitType = LimitTextBox.num_LmitType.DECIMAL_NUM
        Me.txt_house_building_area_1.Location = New System.Drawing.Point(25, 445)
        Me.txt_house_building_area_1.MaxLength = 5
        Me.txt_house_building_area_1.Name = "txt_house_building_area_1"
        Me.txt_house_building_area_1.Size = New System.Drawing.Size(87, 19)
        Me.txt_house_building_area_1.TabIndex = 114
        Me.txt_house_building_area_1.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txt_house_land_area_1
        '
        Me.txt_house_land_area_1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt_house_land_area_1.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txt_house_land_area_1.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txt_house_land_area_1.LmitType = LimitTextBox.num_LmitType.DECIMAL_NUM
        Me.txt_house_land_area_1.Location = New System.Drawing.Point(26, 469)
        Me.txt_house_land_area_1.MaxLength = 5
        Me.txt_house_land_area_1.Name = "txt_house_land_area_1"
        Me.txt_house_land_area_1.Size = New System.Drawing.Size(86, 19)
        Me.txt_house_land_area_1.TabIndex = 112
        Me.txt_house_land_area_1.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txt_house_parking_1
        '
        Me.txt_house_parking_1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt_house_parking_1.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txt_house_parking_1.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txt_house_parking_1.LmitType = LimitTextBox.num_LmitType.NUMERIC
        Me.txt_house_parking_1.Location = New System.Drawing.Point(26, 494)
        Me.txt_house_parking_1.MaxLength = 2
        Me.txt_house_parking_1.Name = "txt_house_parking_1"
        Me.txt_house_parking_1.Size = New System.Drawing.Size(47, 19)
        Me.txt_house_parking_1.TabIndex = 116
        Me.txt_house_parking_1.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txt_house_fax_top_1
        '
        Me.txt_house_fax_top_1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt_house_fax_top_1.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txt_house_fax_top_1.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txt_house_fax_top_1.LmitType = LimitTextBox.num_LmitType.FAX
        Me.txt_house_fax_top_1.Location = New System.Drawing.Point(25, 272)
        Me.txt_house_fax_top_1.MaxLength = 15
        Me.txt_house_fax_top_1.Name = "txt_house_fax_top_1"
        Me.txt_house_fax_top_1.Size = New System.Drawing.Size(177, 19)
        Me.txt_house_fax_top_1.TabIndex = 103
        '
        'txt_house_phone_top_1
        '
        Me.txt_house_phone_top_1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt_house_phone_top_1.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txt_house_phone_top_1.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txt_house_phone_top_1.LmitType = LimitTextBox.num_LmitType.PHONE
        Me.txt_house_phone_top_1.Location = New System.Drawing.Point(25, 247)
        Me.txt_house_phone_top_1.MaxLength = 15
        Me.txt_house_phone_top_1.Name = "txt_house_phone_top_1"
        Me.txt_house_phone_top_1.Size = New System.Drawing.Size(177, 19)
        Me.txt_house_phone_top_1.TabIndex = 100
        '
        'cmb_house_build_years_1
        '
        Me.cmb_house_build_years_1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmb_house_build_years_1.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cmb_house_build_years_1.Items.AddRange(New Object() {"1900", "1901", "1902", "1903", "1904", "1905", "1906", "1907", "1908", "1909", "1910", "1911", "1912", "1913", "1914", "1915", "1916", "1917", "1918", "1919", "1920", "1921", "1922", "1923", "1924", "1925", "1926", "1927", "1928", "1929", "1930", "1931", "1932", "1933", "1934", "1935", "1936", "1937", "1938", "1939", "1940", "1941", "1942", "1943", "1944", "1945", "1946", "1947", "1948", "1949", "1950", "1951", "1952", "1953", "1954", "1955", "1956", "1957", "1958", "1959", "1960", "1961", "1962", "1963", "1964", "1965", "1966", "1967", "1968", "1969", "1970", "1971", "1972", "1973", "1974", "1975", "1976", "1977", "1978", "1979", "1980", "1981", "1982", "1983", "1984", "1985", "1986", "1987", "1988", "1989", "1990", "1991", "1992", "1993", "1994", "1995", "1996", "1997", "1998", "1999", "2000", "2001", "2002", "2003", "2004", "2005", "2006", "2007"})
        Me.cmb_house_build_years_1.Location = New System.Drawing.Point(25, 418)
        Me.cmb_house_build_years_1.Name = "cmb_house_build_years_1"
        Me.cmb_house_build_years_1.Size = New System.Drawing.Size(177, 20)
        Me.cmb_house_build_years_1.TabIndex = 110
        '
        'cmb_house_building_unit_1
        '
        Me.cmb_house_building_unit_1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmb_house_building_unit_1.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cmb_house_building_unit_1.Items.AddRange(New Object() {"㎡", "坪"})
        Me.cmb_house_building_unit_1.Location = New System.Drawing.Point(112, 444)
        Me.cmb_house_building_unit_1.Name = "cmb_house_building_unit_1"
        Me.cmb_house_building_unit_1.Size = New System.Drawing.Size(91, 20)
        Me.cmb_house_building_unit_1.TabIndex = 115
        '
        'cmb_house_land_unit_1
        '
        Me.cmb_house_land_unit_1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmb_house_land_unit_1.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cmb_house_land_unit_1.Items.AddRange(New Object() {"㎡", "坪"})
        Me.cmb_house_land_unit_1.Location = New System.Drawing.Point(111, 468)
        Me.cmb_house_land_unit_1.Name = "cmb_house_land_unit_1"
        Me.cmb_house_land_unit_1.Size = New System.Drawing.Size(91, 20)
        Me.cmb_house_land_unit_1.TabIndex = 113
        '
        'cmb_house_layout_1
        '
        Me.cmb_house_layout_1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmb_house_layout_1.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cmb_house_layout_1.Location = New System.Drawing.Point(26, 343)
        Me.cmb_house_layout_1.Name = "cmb_house_layout_1"
        Me.cmb_house_layout_1.Size = New System.Drawing.Size(176, 20)
        Me.cmb_house_layout_1.TabIndex = 111
        '
        'cmb_house_building_structure_1
        '
        Me.cmb_house_building_structure_1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmb_house_building_structure_1.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cmb_house_building_structure_1.Location = New System.Drawing.Point(25, 319)
        Me.cmb_house_building_structure_1.Name = "cmb_house_building_structure_1"
        Me.cmb_house_building_structure_1.Size = New System.Drawing.Size(177, 20)
        Me.cmb_house_building_structure_1.TabIndex = 109
        '
        'cmb_house_maker_1
        '
        Me.cmb_house_maker_1.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cmb_house_maker_1.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.cmb_house_maker_1.Location = New System.Drawing.Point(26, 393)
        Me.cmb_house_maker_1.Name = "cmb_house_maker_1"
        Me.cmb_house_maker_1.Size = New System.Drawing.Size(176, 20)
        Me.cmb_house_maker_1.TabIndex = 108
        '
        'cmb_house_building_type_1
        '
        Me.cmb_house_building_type_1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmb_house_building_type_1.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cmb_house_building_type_1.Location = New System.Drawing.Point(25, 294)
        Me.cmb_house_building_type_1.Name = "cmb_house_building_type_1"
        Me.cmb_house_building_type_1.Size = New System.Drawing.Size(177, 20)
        Me.cmb_house_building_type_1.TabIndex = 107
        '
        'cmb_house_Possession_1
        '
        Me.cmb_house_Possession_1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmb_house_Possession_1.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cmb_house_Possession_1.Location = New System.Drawing.Point(26, 369)
        Me.cmb_house_Possession_1.Name = "cmb_house_Possession_1"
        Me.cmb_house_Possession_1.Size = New System.Drawing.Size(176, 20)
        Me.cmb_house_Possession_1.TabIndex = 106
        '
        'txt_house_address2_1
        '
        Me.txt_house_address2_1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt_house_address2_1.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txt_house_address2_1.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.txt_house_address2_1.Location = New System.Drawing.Point(25, 223)
        Me.txt_house_address2_1.MaxLength = 150
        Me.txt_house_address2_1.Name = "txt_house_address2_1"
        Me.txt_house_address2_1.Size = New System.Drawing.Size(177, 19)
        Me.txt_house_address2_1.TabIndex = 99
        '
        'txt_house_address1_1
        '
        Me.txt_house_address1_1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt_house_address1_1.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txt_house_address1_1.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.txt_house_address1_1.Location = New System.Drawing.Point(26, 200)
        Me.txt_house_address1_1.MaxLength = 300
        Me.txt_house_address1_1.Name = "txt_house_address1_1"
        Me.txt_house_address1_1.Size = New System.Drawing.Size(176, 19)
        Me.txt_house_address1_1.TabIndex = 98
        '
        'txt_house_name_1
        '
        Me.txt_house_name_1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt_house_name_1.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txt_house_name_1.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.txt_house_name_1.Location = New System.Drawing.Point(25, 155)
        Me.txt_house_name_1.MaxLength = 50
        Me.txt_house_name_1.Name = "txt_house_name_1"
        Me.txt_house_name_1.Size = New System.Drawing.Size(177, 19)
        Me.txt_house_name_1.TabIndex = 95
        '
        'cmb_House_Condition1
        '
        Me.cmb_House_Condition1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmb_House_Condition1.Enabled = False
        Me.cmb_House_Condition1.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cmb_House_Condition1.Items.AddRange(New Object() {"を含む", "を含まない", "に等しい", "に等しくない", "以上", "以下"})
        Me.cmb_House_Condition1.Location = New System.Drawing.Point(306, 15)
        Me.cmb_House_Condition1.Name = "cmb_House_Condition1"
        Me.cmb_House_Condition1.Size = New System.Drawing.Size(84, 20)
        Me.cmb_House_Condition1.TabIndex = 18
        '
        'cmb_House1
        '
        Me.cmb_House1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmb_House1.Enabled = False
        Me.cmb_House1.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cmb_House1.Items.AddRange(New Object() {"物件名", "郵便番号", "物件住所", "マンション名など", "電話番号", "FAX", "所有形態", "建築形態", "ハウスメーカー", "建築構造", "築年度", "間取り", "土地面積", "建築面積", "駐車場台数", "共通ID"})
        Me.cmb_House1.Location = New System.Drawing.Point(19, 15)
        Me.cmb_House1.Name = "cmb_House1"
        Me.cmb_House1.Size = New System.Drawing.Size(105, 20)
        Me.cmb_House1.TabIndex = 16
        '
        'chk_House1
        '
        Me.chk_House1.Location = New System.Drawing.Point(3, 15)
        Me.chk_House1.Name = "chk_House1"
        Me.chk_House1.Size = New System.Drawing.Size(16, 21)
        Me.chk_House1.TabIndex = 1
        Me.chk_House1.Visible = False
        '
        'grp_diagnosis
        '
        Me.grp_diagnosis.BackColor = System.Drawing.Color.FromArgb(CType(CType(130, Byte), Integer), CType(CType(195, Byte), Integer), CType(CType(240, Byte), Integer))
        Me.grp_diagnosis.Controls.Add(Me.cmb_Condition62)
        Me.grp_diagnosis.Controls.Add(Me.cmb_Condition61)
        Me.grp_diagnosis.Controls.Add(Me.cmb_day_62)
        Me.grp_diagnosis.Controls.Add(Me.cmb_month_62)
        Me.grp_diagnosis.Controls.Add(Me.cmb_year_62)
        Me.grp_diagnosis.Controls.Add(Me.txt_diagnosis_birthday_1)
        Me.grp_diagnosis.Controls.Add(Me.btn_diagnosis_1)
        Me.grp_diagnosis.Controls.Add(Me.cmb_day_61)
        Me.grp_diagnosis.Controls.Add(Me.cmb_month_61)
        Me.grp_diagnosis.Controls.Add(Me.cmb_year_61)
        Me.grp_diagnosis.Controls.Add(Me.btn_diagnosis_search)
        Me.grp_diagnosis.Controls.Add(Me.lbl_diagnosis_day_1)
        Me.grp_diagnosis.Controls.Add(Me.lbl_diagnosis_month_1)
        Me.grp_diagnosis.Controls.Add(Me.lbl_diagnosis_year_1)
        Me.grp_diagnosis.Controls.Add(Me.cmb_diagnosis_day_1)
        Me.grp_diagnosis.Controls.Add(Me.cmb_diagnosis_month_1)
        Me.grp_diagnosis.Controls.Add(Me.cmb_diagnosis_year_1)
        Me.grp_diagnosis.Controls.Add(Me.cmb_diagnosis_div2_1)
        Me.grp_diagnosis.Controls.Add(Me.cmb_diagnosis_div1_1)
        Me.grp_diagnosis.Controls.Add(Me.cmb_diagnosis_person_1)
        Me.grp_diagnosis.Controls.Add(Me.cmb_diagnosis_Condition1)
        Me.grp_diagnosis.Controls.Add(Me.cmb_diagnosis1)
        Me.grp_diagnosis.Controls.Add(Me.chk_diagnosis1)
        Me.grp_diagnosis.Location = New System.Drawing.Point(478, 204)
        Me.grp_diagnosis.Name = "grp_diagnosis"
        Me.grp_diagnosis.Size = New System.Drawing.Size(453, 42)
        Me.grp_diagnosis.TabIndex = 22
        Me.grp_diagnosis.TabStop = False
        Me.grp_diagnosis.Text = "診断情報"
        '
        'cmb_Condition62
        '
        Me.cmb_Condition62.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmb_Condition62.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cmb_Condition62.Items.AddRange(New Object() {"に等しい", "に等しくない", "以前", "以降"})
        Me.cmb_Condition62.Location = New System.Drawing.Point(365, 99)
        Me.cmb_Condition62.Name = "cmb_Condition62"
        Me.cmb_Condition62.Size = New System.Drawing.Size(84, 20)
        Me.cmb_Condition62.TabIndex = 338
        '
        'cmb_Condition61
        '
        Me.cmb_Condition61.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmb_Condition61.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cmb_Condition61.Items.AddRange(New Object() {"に等しい", "に等しくない", "以前", "以降"})
        Me.cmb_Condition61.Location = New System.Drawing.Point(365, 77)
        Me.cmb_Condition61.Name = "cmb_Condition61"
        Me.cmb_Condition61.Size = New System.Drawing.Size(84, 20)
        Me.cmb_Condition61.TabIndex = 337
        '
        'cmb_day_62
        '
        Me.cmb_day_62.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmb_day_62.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cmb_day_62.Items.AddRange(New Object() {"", "01", "02", "03", "04", "05", "06", "07", "08", "09", "10", "11", "12", "13", "14", "15", "16", "17", "18", "19", "20", "21", "22", "23", "24", "25", "26", "27", "28", "29", "30", "31"})
        Me.cmb_day_62.Location = New System.Drawing.Point(326, 99)
        Me.cmb_day_62.Name = "cmb_day_62"
        Me.cmb_day_62.Size = New System.Drawing.Size(35, 20)
        Me.cmb_day_62.TabIndex = 336
        '
        'cmb_month_62
        '
        Me.cmb_month_62.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmb_month_62.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cmb_month_62.Items.AddRange(New Object() {"", "01", "02", "03", "04", "05", "06", "07", "08", "09", "10", "11", "12"})
        Me.cmb_month_62.Location = New System.Drawing.Point(283, 99)
        Me.cmb_month_62.Name = "cmb_month_62"
        Me.cmb_month_62.Size = New System.Drawing.Size(38, 20)
        Me.cmb_month_62.TabIndex = 335
        '
        'cmb_year_62
        '
        Me.cmb_year_62.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmb_year_62.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cmb_year_62.Items.AddRange(New Object() {"", "1900", "1901", "1902", "1903", "1904", "1905", "1906", "1907", "1908", "1909", "1910", "1911", "1912", "1913", "1914", "1915", "1916", "1917", "1918", "1919", "1920", "1921", "1922", "1923", "1924", "1925", "1926", "1927", "1928", "1929", "1930", "1931", "1932", "1933", "1934", "1935", "1936", "1937", "1938", "1939", "1940", "1941", "1942", "1943", "1944", "1945", "1946", "1947", "1948", "1949", "1950", "1951", "1952", "1953", "1954", "1955", "1956", "1957", "1958", "1959", "1960", "1961", "1962", "1963", "1964", "1965", "1966", "1967", "1968", "1969", "1970", "1971", "1972", "1973", "1974", "1975", "1976", "1977", "1978", "1979", "1980", "1981", "1982", "1983", "1984", "1985", "1986", "1987", "1988", "1989", "1990", "1991", "1992", "1993", "1994", "1995", "1996", "1997", "1998", "1999", "2000", "2001", "2002", "2003", "2004", "2005", "2006", "2007"})
        Me.cmb_year_62.Location = New System.Drawing.Point(229, 99)
        Me.cmb_year_62.Name = "cmb_year_62"
        Me.cmb_year_62.Size = New System.Drawing.Size(51, 20)
        Me.cmb_year_62.TabIndex = 334
        '
        'txt_diagnosis_birthday_1
        '
        Me.txt_diagnosis_birthday_1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt_diagnosis_birthday_1.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txt_diagnosis_birthday_1.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.txt_diagnosis_birthday_1.Location = New System.Drawing.Point(176, 55)
        Me.txt_diagnosis_birthday_1.MaxLength = 40
        Me.txt_diagnosis_birthday_1.Name = "txt_diagnosis_birthday_1"
        Me.txt_diagnosis_birthday_1.ReadOnly = True
        Me.txt_diagnosis_birthday_1.Size = New System.Drawing.Size(208, 19)
        Me.txt_diagnosis_birthday_1.TabIndex = 333
        Me.txt_diagnosis_birthday_1.Visible = False
        '
        'btn_diagnosis_1
        '
        Me.btn_diagnosis_1.Location = New System.Drawing.Point(381, 52)
        Me.btn_diagnosis_1.Name = "btn_diagnosis_1"
        Me.btn_diagnosis_1.Size = New System.Drawing.Size(61, 24)
        Me.btn_diagnosis_1.TabIndex = 332
        Me.btn_diagnosis_1.Text = "日付指定"
        Me.btn_diagnosis_1.UseVisualStyleBackColor = True
        Me.btn_diagnosis_1.Visible = False
        '
        'cmb_day_61
        '
        Me.cmb_day_61.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmb_day_61.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cmb_day_61.Items.AddRange(New Object() {"", "01", "02", "03", "04", "05", "06", "07", "08", "09", "10", "11", "12", "13", "14", "15", "16", "17", "18", "19", "20", "21", "22", "23", "24", "25", "26", "27", "28", "29", "30", "31"})
        Me.cmb_day_61.Location = New System.Drawing.Point(326, 78)
        Me.cmb_day_61.Name = "cmb_day_61"
        Me.cmb_day_61.Size = New System.Drawing.Size(35, 20)
        Me.cmb_day_61.TabIndex = 331
        '
        'cmb_month_61
        '
        Me.cmb_month_61.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmb_month_61.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cmb_month_61.Items.AddRange(New Object() {"", "01", "02", "03", "04", "05", "06", "07", "08", "09", "10", "11", "12"})
        Me.cmb_month_61.Location = New System.Drawing.Point(283, 78)
        Me.cmb_month_61.Name = "cmb_month_61"
        Me.cmb_month_61.Size = New System.Drawing.Size(38, 20)
        Me.cmb_month_61.TabIndex = 330
        '
        'cmb_year_61
        '
        Me.cmb_year_61.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmb_year_61.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
    End Sub

End Class
