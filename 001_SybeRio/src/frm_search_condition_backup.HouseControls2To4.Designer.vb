Partial Class frm_search_condition_backup
    Inherits System.Windows.Forms.Form

    'メモ: 以下のプロシージャは Windows フォーム デザイナで必要です。
    'Windows フォーム デザイナを使用して変更できます。  
    'コード エディタを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart7()
        '
        'txt_house_fax_bottom_4
        '
        Me.txt_house_fax_bottom_4.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txt_house_fax_bottom_4.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txt_house_fax_bottom_4.LmitType = SybeRio.LimitTextBox.num_LmitType.NUMERIC
        Me.txt_house_fax_bottom_4.Location = New System.Drawing.Point(508, 438)
        Me.txt_house_fax_bottom_4.MaxLength = 4
        Me.txt_house_fax_bottom_4.Name = "txt_house_fax_bottom_4"
        Me.txt_house_fax_bottom_4.Size = New System.Drawing.Size(41, 19)
        Me.txt_house_fax_bottom_4.TabIndex = 186
        Me.txt_house_fax_bottom_4.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txt_house_fax_middle_4
        '
        Me.txt_house_fax_middle_4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt_house_fax_middle_4.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txt_house_fax_middle_4.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txt_house_fax_middle_4.LmitType = SybeRio.LimitTextBox.num_LmitType.NUMERIC
        Me.txt_house_fax_middle_4.Location = New System.Drawing.Point(452, 438)
        Me.txt_house_fax_middle_4.MaxLength = 4
        Me.txt_house_fax_middle_4.Name = "txt_house_fax_middle_4"
        Me.txt_house_fax_middle_4.Size = New System.Drawing.Size(41, 19)
        Me.txt_house_fax_middle_4.TabIndex = 185
        Me.txt_house_fax_middle_4.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txt_house_fax_top_4
        '
        Me.txt_house_fax_top_4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt_house_fax_top_4.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txt_house_fax_top_4.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txt_house_fax_top_4.LmitType = SybeRio.LimitTextBox.num_LmitType.NUMERIC
        Me.txt_house_fax_top_4.Location = New System.Drawing.Point(396, 438)
        Me.txt_house_fax_top_4.MaxLength = 5
        Me.txt_house_fax_top_4.Name = "txt_house_fax_top_4"
        Me.txt_house_fax_top_4.Size = New System.Drawing.Size(41, 19)
        Me.txt_house_fax_top_4.TabIndex = 184
        Me.txt_house_fax_top_4.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txt_house_phone_bottom_4
        '
        Me.txt_house_phone_bottom_4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt_house_phone_bottom_4.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txt_house_phone_bottom_4.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txt_house_phone_bottom_4.LmitType = SybeRio.LimitTextBox.num_LmitType.NUMERIC
        Me.txt_house_phone_bottom_4.Location = New System.Drawing.Point(508, 418)
        Me.txt_house_phone_bottom_4.MaxLength = 4
        Me.txt_house_phone_bottom_4.Name = "txt_house_phone_bottom_4"
        Me.txt_house_phone_bottom_4.Size = New System.Drawing.Size(41, 19)
        Me.txt_house_phone_bottom_4.TabIndex = 183
        Me.txt_house_phone_bottom_4.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txt_house_phone_middle_4
        '
        Me.txt_house_phone_middle_4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt_house_phone_middle_4.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txt_house_phone_middle_4.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txt_house_phone_middle_4.LmitType = SybeRio.LimitTextBox.num_LmitType.NUMERIC
        Me.txt_house_phone_middle_4.Location = New System.Drawing.Point(452, 418)
        Me.txt_house_phone_middle_4.MaxLength = 4
        Me.txt_house_phone_middle_4.Name = "txt_house_phone_middle_4"
        Me.txt_house_phone_middle_4.Size = New System.Drawing.Size(41, 19)
        Me.txt_house_phone_middle_4.TabIndex = 182
        Me.txt_house_phone_middle_4.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txt_house_phone_top_4
        '
        Me.txt_house_phone_top_4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt_house_phone_top_4.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txt_house_phone_top_4.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txt_house_phone_top_4.LmitType = SybeRio.LimitTextBox.num_LmitType.NUMERIC
        Me.txt_house_phone_top_4.Location = New System.Drawing.Point(396, 418)
        Me.txt_house_phone_top_4.MaxLength = 5
        Me.txt_house_phone_top_4.Name = "txt_house_phone_top_4"
        Me.txt_house_phone_top_4.Size = New System.Drawing.Size(41, 19)
        Me.txt_house_phone_top_4.TabIndex = 181
        Me.txt_house_phone_top_4.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'cmb_house_build_years_4
        '
        Me.cmb_house_build_years_4.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmb_house_build_years_4.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cmb_house_build_years_4.Items.AddRange(New Object() {"1900", "1901", "1902", "1903", "1904", "1905", "1906", "1907", "1908", "1909", "1910", "1911", "1912", "1913", "1914", "1915", "1916", "1917", "1918", "1919", "1920", "1921", "1922", "1923", "1924", "1925", "1926", "1927", "1928", "1929", "1930", "1931", "1932", "1933", "1934", "1935", "1936", "1937", "1938", "1939", "1940", "1941", "1942", "1943", "1944", "1945", "1946", "1947", "1948", "1949", "1950", "1951", "1952", "1953", "1954", "1955", "1956", "1957", "1958", "1959", "1960", "1961", "1962", "1963", "1964", "1965", "1966", "1967", "1968", "1969", "1970", "1971", "1972", "1973", "1974", "1975", "1976", "1977", "1978", "1979", "1980", "1981", "1982", "1983", "1984", "1985", "1986", "1987", "1988", "1989", "1990", "1991", "1992", "1993", "1994", "1995", "1996", "1997", "1998", "1999", "2000", "2001", "2002", "2003", "2004", "2005", "2006", "2007"})
        Me.cmb_house_build_years_4.Location = New System.Drawing.Point(395, 562)
        Me.cmb_house_build_years_4.Name = "cmb_house_build_years_4"
        Me.cmb_house_build_years_4.Size = New System.Drawing.Size(177, 20)
        Me.cmb_house_build_years_4.TabIndex = 191
        '
        'cmb_house_building_unit_4
        '
        Me.cmb_house_building_unit_4.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmb_house_building_unit_4.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cmb_house_building_unit_4.Items.AddRange(New Object() {"㎡", "坪"})
        Me.cmb_house_building_unit_4.Location = New System.Drawing.Point(481, 583)
        Me.cmb_house_building_unit_4.Name = "cmb_house_building_unit_4"
        Me.cmb_house_building_unit_4.Size = New System.Drawing.Size(91, 20)
        Me.cmb_house_building_unit_4.TabIndex = 196
        '
        'cmb_house_land_unit_4
        '
        Me.cmb_house_land_unit_4.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmb_house_land_unit_4.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cmb_house_land_unit_4.Items.AddRange(New Object() {"㎡", "坪"})
        Me.cmb_house_land_unit_4.Location = New System.Drawing.Point(481, 603)
        Me.cmb_house_land_unit_4.Name = "cmb_house_land_unit_4"
        Me.cmb_house_land_unit_4.Size = New System.Drawing.Size(91, 20)
        Me.cmb_house_land_unit_4.TabIndex = 194
        '
        'lbl_house_fax_top_hihun2_4
        '
        Me.lbl_house_fax_top_hihun2_4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_house_fax_top_hihun2_4.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lbl_house_fax_top_hihun2_4.Location = New System.Drawing.Point(493, 438)
        Me.lbl_house_fax_top_hihun2_4.Name = "lbl_house_fax_top_hihun2_4"
        Me.lbl_house_fax_top_hihun2_4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbl_house_fax_top_hihun2_4.Size = New System.Drawing.Size(15, 19)
        Me.lbl_house_fax_top_hihun2_4.TabIndex = 202
        Me.lbl_house_fax_top_hihun2_4.Text = "-"
        Me.lbl_house_fax_top_hihun2_4.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'cmb_house_layout_4
        '
        Me.cmb_house_layout_4.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmb_house_layout_4.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cmb_house_layout_4.Location = New System.Drawing.Point(394, 500)
        Me.cmb_house_layout_4.Name = "cmb_house_layout_4"
        Me.cmb_house_layout_4.Size = New System.Drawing.Size(177, 20)
        Me.cmb_house_layout_4.TabIndex = 192
        '
        'cmb_house_building_structure_4
        '
        Me.cmb_house_building_structure_4.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmb_house_building_structure_4.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cmb_house_building_structure_4.Location = New System.Drawing.Point(394, 479)
        Me.cmb_house_building_structure_4.Name = "cmb_house_building_structure_4"
        Me.cmb_house_building_structure_4.Size = New System.Drawing.Size(177, 20)
        Me.cmb_house_building_structure_4.TabIndex = 190
        '
        'cmb_house_maker_4
        '
        Me.cmb_house_maker_4.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cmb_house_maker_4.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.cmb_house_maker_4.Location = New System.Drawing.Point(394, 542)
        Me.cmb_house_maker_4.Name = "cmb_house_maker_4"
        Me.cmb_house_maker_4.Size = New System.Drawing.Size(177, 20)
        Me.cmb_house_maker_4.TabIndex = 189
        '
        'lbl_house_fax_top_hihun1_4
        '
        Me.lbl_house_fax_top_hihun1_4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_house_fax_top_hihun1_4.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lbl_house_fax_top_hihun1_4.Location = New System.Drawing.Point(437, 438)
        Me.lbl_house_fax_top_hihun1_4.Name = "lbl_house_fax_top_hihun1_4"
        Me.lbl_house_fax_top_hihun1_4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbl_house_fax_top_hihun1_4.Size = New System.Drawing.Size(15, 19)
        Me.lbl_house_fax_top_hihun1_4.TabIndex = 201
        Me.lbl_house_fax_top_hihun1_4.Text = "-"
        Me.lbl_house_fax_top_hihun1_4.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'cmb_house_building_type_4
        '
        Me.cmb_house_building_type_4.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmb_house_building_type_4.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cmb_house_building_type_4.Location = New System.Drawing.Point(395, 458)
        Me.cmb_house_building_type_4.Name = "cmb_house_building_type_4"
        Me.cmb_house_building_type_4.Size = New System.Drawing.Size(177, 20)
        Me.cmb_house_building_type_4.TabIndex = 188
        '
        'lbl_house_phone_hihun2_4
        '
        Me.lbl_house_phone_hihun2_4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_house_phone_hihun2_4.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lbl_house_phone_hihun2_4.Location = New System.Drawing.Point(493, 418)
        Me.lbl_house_phone_hihun2_4.Name = "lbl_house_phone_hihun2_4"
        Me.lbl_house_phone_hihun2_4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbl_house_phone_hihun2_4.Size = New System.Drawing.Size(15, 19)
        Me.lbl_house_phone_hihun2_4.TabIndex = 200
        Me.lbl_house_phone_hihun2_4.Text = "-"
        Me.lbl_house_phone_hihun2_4.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'cmb_house_Possession_4
        '
        Me.cmb_house_Possession_4.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmb_house_Possession_4.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cmb_house_Possession_4.Location = New System.Drawing.Point(394, 521)
        Me.cmb_house_Possession_4.Name = "cmb_house_Possession_4"
        Me.cmb_house_Possession_4.Size = New System.Drawing.Size(177, 20)
        Me.cmb_house_Possession_4.TabIndex = 187
        '
        'lbl_house_phone_hihun1_4
        '
        Me.lbl_house_phone_hihun1_4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_house_phone_hihun1_4.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lbl_house_phone_hihun1_4.Location = New System.Drawing.Point(437, 418)
        Me.lbl_house_phone_hihun1_4.Name = "lbl_house_phone_hihun1_4"
        Me.lbl_house_phone_hihun1_4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbl_house_phone_hihun1_4.Size = New System.Drawing.Size(15, 19)
        Me.lbl_house_phone_hihun1_4.TabIndex = 199
        Me.lbl_house_phone_hihun1_4.Text = "-"
        Me.lbl_house_phone_hihun1_4.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_house_zip_hihun_4
        '
        Me.lbl_house_zip_hihun_4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_house_zip_hihun_4.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lbl_house_zip_hihun_4.Location = New System.Drawing.Point(444, 358)
        Me.lbl_house_zip_hihun_4.Name = "lbl_house_zip_hihun_4"
        Me.lbl_house_zip_hihun_4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbl_house_zip_hihun_4.Size = New System.Drawing.Size(18, 19)
        Me.lbl_house_zip_hihun_4.TabIndex = 198
        Me.lbl_house_zip_hihun_4.Text = "-"
        Me.lbl_house_zip_hihun_4.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txt_house_address2_4
        '
        Me.txt_house_address2_4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt_house_address2_4.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txt_house_address2_4.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.txt_house_address2_4.Location = New System.Drawing.Point(395, 398)
        Me.txt_house_address2_4.MaxLength = 150
        Me.txt_house_address2_4.Name = "txt_house_address2_4"
        Me.txt_house_address2_4.Size = New System.Drawing.Size(177, 19)
        Me.txt_house_address2_4.TabIndex = 180
        '
        'txt_house_address1_4
        '
        Me.txt_house_address1_4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt_house_address1_4.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txt_house_address1_4.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.txt_house_address1_4.Location = New System.Drawing.Point(396, 378)
        Me.txt_house_address1_4.MaxLength = 300
        Me.txt_house_address1_4.Name = "txt_house_address1_4"
        Me.txt_house_address1_4.Size = New System.Drawing.Size(177, 19)
        Me.txt_house_address1_4.TabIndex = 179
        '
        'txt_house_name_4
        '
        Me.txt_house_name_4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt_house_name_4.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txt_house_name_4.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.txt_house_name_4.Location = New System.Drawing.Point(395, 337)
        Me.txt_house_name_4.MaxLength = 50
        Me.txt_house_name_4.Name = "txt_house_name_4"
        Me.txt_house_name_4.Size = New System.Drawing.Size(177, 19)
        Me.txt_house_name_4.TabIndex = 176
        '
        'txt_house_zip_bottom_3
        '
        Me.txt_house_zip_bottom_3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt_house_zip_bottom_3.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txt_house_zip_bottom_3.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txt_house_zip_bottom_3.LmitType = SybeRio.LimitTextBox.num_LmitType.NUMERIC
        Me.txt_house_zip_bottom_3.Location = New System.Drawing.Point(463, 39)
        Me.txt_house_zip_bottom_3.MaxLength = 4
        Me.txt_house_zip_bottom_3.Name = "txt_house_zip_bottom_3"
        Me.txt_house_zip_bottom_3.Size = New System.Drawing.Size(48, 19)
        Me.txt_house_zip_bottom_3.TabIndex = 151
        Me.txt_house_zip_bottom_3.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txt_house_zip_top_3
        '
        Me.txt_house_zip_top_3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt_house_zip_top_3.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txt_house_zip_top_3.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txt_house_zip_top_3.LmitType = SybeRio.LimitTextBox.num_LmitType.NUMERIC
        Me.txt_house_zip_top_3.Location = New System.Drawing.Point(397, 39)
        Me.txt_house_zip_top_3.MaxLength = 3
        Me.txt_house_zip_top_3.Name = "txt_house_zip_top_3"
        Me.txt_house_zip_top_3.Size = New System.Drawing.Size(48, 19)
        Me.txt_house_zip_top_3.TabIndex = 150
        Me.txt_house_zip_top_3.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txt_house_building_area_3
        '
        Me.txt_house_building_area_3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt_house_building_area_3.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txt_house_building_area_3.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txt_house_building_area_3.LmitType = SybeRio.LimitTextBox.num_LmitType.DECIMAL_NUM
        Me.txt_house_building_area_3.Location = New System.Drawing.Point(394, 266)
        Me.txt_house_building_area_3.MaxLength = 5
        Me.txt_house_building_area_3.Name = "txt_house_building_area_3"
        Me.txt_house_building_area_3.Size = New System.Drawing.Size(87, 19)
        Me.txt_house_building_area_3.TabIndex = 168
        Me.txt_house_building_area_3.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txt_house_land_area_3
        '
        Me.txt_house_land_area_3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt_house_land_area_3.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txt_house_land_area_3.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txt_house_land_area_3.LmitType = SybeRio.LimitTextBox.num_LmitType.DECIMAL_NUM
        Me.txt_house_land_area_3.Location = New System.Drawing.Point(394, 286)
        Me.txt_house_land_area_3.MaxLength = 5
        Me.txt_house_land_area_3.Name = "txt_house_land_area_3"
        Me.txt_house_land_area_3.Size = New System.Drawing.Size(87, 19)
        Me.txt_house_land_area_3.TabIndex = 166
        Me.txt_house_land_area_3.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txt_house_parking_3
        '
        Me.txt_house_parking_3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt_house_parking_3.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txt_house_parking_3.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txt_house_parking_3.LmitType = SybeRio.LimitTextBox.num_LmitType.NUMERIC
        Me.txt_house_parking_3.Location = New System.Drawing.Point(397, 307)
        Me.txt_house_parking_3.MaxLength = 2
        Me.txt_house_parking_3.Name = "txt_house_parking_3"
        Me.txt_house_parking_3.Size = New System.Drawing.Size(47, 19)
        Me.txt_house_parking_3.TabIndex = 170
        Me.txt_house_parking_3.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txt_house_fax_bottom_3
        '
        Me.txt_house_fax_bottom_3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt_house_fax_bottom_3.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txt_house_fax_bottom_3.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txt_house_fax_bottom_3.LmitType = SybeRio.LimitTextBox.num_LmitType.NUMERIC
        Me.txt_house_fax_bottom_3.Location = New System.Drawing.Point(509, 120)
        Me.txt_house_fax_bottom_3.MaxLength = 4
        Me.txt_house_fax_bottom_3.Name = "txt_house_fax_bottom_3"
        Me.txt_house_fax_bottom_3.Size = New System.Drawing.Size(41, 19)
        Me.txt_house_fax_bottom_3.TabIndex = 159
        Me.txt_house_fax_bottom_3.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txt_house_fax_middle_3
        '
        Me.txt_house_fax_middle_3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt_house_fax_middle_3.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txt_house_fax_middle_3.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txt_house_fax_middle_3.LmitType = SybeRio.LimitTextBox.num_LmitType.NUMERIC
        Me.txt_house_fax_middle_3.Location = New System.Drawing.Point(453, 120)
        Me.txt_house_fax_middle_3.MaxLength = 4
        Me.txt_house_fax_middle_3.Name = "txt_house_fax_middle_3"
        Me.txt_house_fax_middle_3.Size = New System.Drawing.Size(41, 19)
        Me.txt_house_fax_middle_3.TabIndex = 158
        Me.txt_house_fax_middle_3.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txt_house_fax_top_3
        '
        Me.txt_house_fax_top_3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt_house_fax_top_3.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txt_house_fax_top_3.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txt_house_fax_top_3.LmitType = SybeRio.LimitTextBox.num_LmitType.NUMERIC
        Me.txt_house_fax_top_3.Location = New System.Drawing.Point(397, 120)
        Me.txt_house_fax_top_3.MaxLength = 5
        Me.txt_house_fax_top_3.Name = "txt_house_fax_top_3"
        Me.txt_house_fax_top_3.Size = New System.Drawing.Size(41, 19)
        Me.txt_house_fax_top_3.TabIndex = 157
        Me.txt_house_fax_top_3.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txt_house_phone_bottom_3
        '
        Me.txt_house_phone_bottom_3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt_house_phone_bottom_3.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txt_house_phone_bottom_3.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txt_house_phone_bottom_3.LmitType = SybeRio.LimitTextBox.num_LmitType.NUMERIC
        Me.txt_house_phone_bottom_3.Location = New System.Drawing.Point(509, 100)
        Me.txt_house_phone_bottom_3.MaxLength = 4
        Me.txt_house_phone_bottom_3.Name = "txt_house_phone_bottom_3"
        Me.txt_house_phone_bottom_3.Size = New System.Drawing.Size(41, 19)
        Me.txt_house_phone_bottom_3.TabIndex = 156
        Me.txt_house_phone_bottom_3.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txt_house_phone_middle_3
        '
        Me.txt_house_phone_middle_3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt_house_phone_middle_3.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txt_house_phone_middle_3.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txt_house_phone_middle_3.LmitType = SybeRio.LimitTextBox.num_LmitType.NUMERIC
        Me.txt_house_phone_middle_3.Location = New System.Drawing.Point(453, 100)
        Me.txt_house_phone_middle_3.MaxLength = 4
        Me.txt_house_phone_middle_3.Name = "txt_house_phone_middle_3"
        Me.txt_house_phone_middle_3.Size = New System.Drawing.Size(41, 19)
        Me.txt_house_phone_middle_3.TabIndex = 155
        Me.txt_house_phone_middle_3.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txt_house_phone_top_3
        '
        Me.txt_house_phone_top_3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt_house_phone_top_3.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txt_house_phone_top_3.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txt_house_phone_top_3.LmitType = SybeRio.LimitTextBox.num_LmitType.NUMERIC
        Me.txt_house_phone_top_3.Location = New System.Drawing.Point(397, 100)
        Me.txt_house_phone_top_3.MaxLength = 5
        Me.txt_house_phone_top_3.Name = "txt_house_phone_top_3"
        Me.txt_house_phone_top_3.Size = New System.Drawing.Size(41, 19)
        Me.txt_house_phone_top_3.TabIndex = 154
        Me.txt_house_phone_top_3.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'cmb_house_build_years_3
        '
        Me.cmb_house_build_years_3.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmb_house_build_years_3.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cmb_house_build_years_3.Items.AddRange(New Object() {"1900", "1901", "1902", "1903", "1904", "1905", "1906", "1907", "1908", "1909", "1910", "1911", "1912", "1913", "1914", "1915", "1916", "1917", "1918", "1919", "1920", "1921", "1922", "1923", "1924", "1925", "1926", "1927", "1928", "1929", "1930", "1931", "1932", "1933", "1934", "1935", "1936", "1937", "1938", "1939", "1940", "1941", "1942", "1943", "1944", "1945", "1946", "1947", "1948", "1949", "1950", "1951", "1952", "1953", "1954", "1955", "1956", "1957", "1958", "1959", "1960", "1961", "1962", "1963", "1964", "1965", "1966", "1967", "1968", "1969", "1970", "1971", "1972", "1973", "1974", "1975", "1976", "1977", "1978", "1979", "1980", "1981", "1982", "1983", "1984", "1985", "1986", "1987", "1988", "1989", "1990", "1991", "1992", "1993", "1994", "1995", "1996", "1997", "1998", "1999", "2000", "2001", "2002", "2003", "2004", "2005", "2006", "2007"})
        Me.cmb_house_build_years_3.Location = New System.Drawing.Point(395, 245)
        Me.cmb_house_build_years_3.Name = "cmb_house_build_years_3"
        Me.cmb_house_build_years_3.Size = New System.Drawing.Size(177, 20)
        Me.cmb_house_build_years_3.TabIndex = 164
        '
        'cmb_house_building_unit_3
        '
        Me.cmb_house_building_unit_3.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmb_house_building_unit_3.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cmb_house_building_unit_3.Items.AddRange(New Object() {"㎡", "坪"})
        Me.cmb_house_building_unit_3.Location = New System.Drawing.Point(481, 266)
        Me.cmb_house_building_unit_3.Name = "cmb_house_building_unit_3"
        Me.cmb_house_building_unit_3.Size = New System.Drawing.Size(91, 20)
        Me.cmb_house_building_unit_3.TabIndex = 169
        '
        'cmb_house_land_unit_3
        '
        Me.cmb_house_land_unit_3.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmb_house_land_unit_3.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cmb_house_land_unit_3.Items.AddRange(New Object() {"㎡", "坪"})
        Me.cmb_house_land_unit_3.Location = New System.Drawing.Point(481, 287)
        Me.cmb_house_land_unit_3.Name = "cmb_house_land_unit_3"
        Me.cmb_house_land_unit_3.Size = New System.Drawing.Size(91, 20)
        Me.cmb_house_land_unit_3.TabIndex = 167
        '
        'lbl_house_fax_top_hihun2_3
        '
        Me.lbl_house_fax_top_hihun2_3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_house_fax_top_hihun2_3.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lbl_house_fax_top_hihun2_3.Location = New System.Drawing.Point(494, 120)
        Me.lbl_house_fax_top_hihun2_3.Name = "lbl_house_fax_top_hihun2_3"
        Me.lbl_house_fax_top_hihun2_3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbl_house_fax_top_hihun2_3.Size = New System.Drawing.Size(15, 19)
        Me.lbl_house_fax_top_hihun2_3.TabIndex = 175
        Me.lbl_house_fax_top_hihun2_3.Text = "-"
        Me.lbl_house_fax_top_hihun2_3.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'cmb_house_layout_3
        '
        Me.cmb_house_layout_3.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmb_house_layout_3.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cmb_house_layout_3.Location = New System.Drawing.Point(397, 182)
        Me.cmb_house_layout_3.Name = "cmb_house_layout_3"
        Me.cmb_house_layout_3.Size = New System.Drawing.Size(177, 20)
        Me.cmb_house_layout_3.TabIndex = 165
        '
        'cmb_house_building_structure_3
        '
        Me.cmb_house_building_structure_3.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmb_house_building_structure_3.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cmb_house_building_structure_3.Location = New System.Drawing.Point(396, 161)
        Me.cmb_house_building_structure_3.Name = "cmb_house_building_structure_3"
        Me.cmb_house_building_structure_3.Size = New System.Drawing.Size(177, 20)
        Me.cmb_house_building_structure_3.TabIndex = 163
        '
        'cmb_house_maker_3
        '
        Me.cmb_house_maker_3.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cmb_house_maker_3.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.cmb_house_maker_3.Location = New System.Drawing.Point(396, 224)
        Me.cmb_house_maker_3.Name = "cmb_house_maker_3"
        Me.cmb_house_maker_3.Size = New System.Drawing.Size(177, 20)
        Me.cmb_house_maker_3.TabIndex = 162
        '
        'lbl_house_fax_top_hihun1_3
        '
        Me.lbl_house_fax_top_hihun1_3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_house_fax_top_hihun1_3.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lbl_house_fax_top_hihun1_3.Location = New System.Drawing.Point(438, 120)
        Me.lbl_house_fax_top_hihun1_3.Name = "lbl_house_fax_top_hihun1_3"
        Me.lbl_house_fax_top_hihun1_3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbl_house_fax_top_hihun1_3.Size = New System.Drawing.Size(15, 19)
        Me.lbl_house_fax_top_hihun1_3.TabIndex = 174
        Me.lbl_house_fax_top_hihun1_3.Text = "-"
        Me.lbl_house_fax_top_hihun1_3.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'cmb_house_building_type_3
        '
        Me.cmb_house_building_type_3.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmb_house_building_type_3.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cmb_house_building_type_3.Location = New System.Drawing.Point(396, 140)
        Me.cmb_house_building_type_3.Name = "cmb_house_building_type_3"
        Me.cmb_house_building_type_3.Size = New System.Drawing.Size(177, 20)
        Me.cmb_house_building_type_3.TabIndex = 161
        '
        'lbl_house_phone_hihun2_3
        '
        Me.lbl_house_phone_hihun2_3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_house_phone_hihun2_3.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lbl_house_phone_hihun2_3.Location = New System.Drawing.Point(494, 100)
        Me.lbl_house_phone_hihun2_3.Name = "lbl_house_phone_hihun2_3"
        Me.lbl_house_phone_hihun2_3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbl_house_phone_hihun2_3.Size = New System.Drawing.Size(15, 19)
        Me.lbl_house_phone_hihun2_3.TabIndex = 173
        Me.lbl_house_phone_hihun2_3.Text = "-"
        Me.lbl_house_phone_hihun2_3.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'cmb_house_Possession_3
        '
        Me.cmb_house_Possession_3.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmb_house_Possession_3.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cmb_house_Possession_3.Location = New System.Drawing.Point(396, 203)
        Me.cmb_house_Possession_3.Name = "cmb_house_Possession_3"
        Me.cmb_house_Possession_3.Size = New System.Drawing.Size(177, 20)
        Me.cmb_house_Possession_3.TabIndex = 160
        '
        'lbl_house_phone_hihun1_3
        '
        Me.lbl_house_phone_hihun1_3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_house_phone_hihun1_3.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lbl_house_phone_hihun1_3.Location = New System.Drawing.Point(438, 100)
        Me.lbl_house_phone_hihun1_3.Name = "lbl_house_phone_hihun1_3"
        Me.lbl_house_phone_hihun1_3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbl_house_phone_hihun1_3.Size = New System.Drawing.Size(15, 19)
        Me.lbl_house_phone_hihun1_3.TabIndex = 172
        Me.lbl_house_phone_hihun1_3.Text = "-"
        Me.lbl_house_phone_hihun1_3.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_house_zip_hihun_3
        '
        Me.lbl_house_zip_hihun_3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_house_zip_hihun_3.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lbl_house_zip_hihun_3.Location = New System.Drawing.Point(445, 39)
        Me.lbl_house_zip_hihun_3.Name = "lbl_house_zip_hihun_3"
        Me.lbl_house_zip_hihun_3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbl_house_zip_hihun_3.Size = New System.Drawing.Size(18, 19)
        Me.lbl_house_zip_hihun_3.TabIndex = 171
        Me.lbl_house_zip_hihun_3.Text = "-"
        Me.lbl_house_zip_hihun_3.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txt_house_address2_3
        '
        Me.txt_house_address2_3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt_house_address2_3.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txt_house_address2_3.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.txt_house_address2_3.Location = New System.Drawing.Point(396, 80)
        Me.txt_house_address2_3.MaxLength = 150
        Me.txt_house_address2_3.Name = "txt_house_address2_3"
        Me.txt_house_address2_3.Size = New System.Drawing.Size(177, 19)
        Me.txt_house_address2_3.TabIndex = 153
        '
        'txt_house_address1_3
        '
        Me.txt_house_address1_3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt_house_address1_3.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txt_house_address1_3.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.txt_house_address1_3.Location = New System.Drawing.Point(397, 60)
        Me.txt_house_address1_3.MaxLength = 300
        Me.txt_house_address1_3.Name = "txt_house_address1_3"
        Me.txt_house_address1_3.Size = New System.Drawing.Size(177, 19)
        Me.txt_house_address1_3.TabIndex = 152
        '
        'txt_house_name_3
        '
        Me.txt_house_name_3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt_house_name_3.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txt_house_name_3.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.txt_house_name_3.Location = New System.Drawing.Point(397, 18)
        Me.txt_house_name_3.MaxLength = 50
        Me.txt_house_name_3.Name = "txt_house_name_3"
        Me.txt_house_name_3.Size = New System.Drawing.Size(177, 19)
        Me.txt_house_name_3.TabIndex = 149
        '
        'txt_house_zip_bottom_2
        '
        Me.txt_house_zip_bottom_2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt_house_zip_bottom_2.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txt_house_zip_bottom_2.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txt_house_zip_bottom_2.LmitType = SybeRio.LimitTextBox.num_LmitType.NUMERIC
        Me.txt_house_zip_bottom_2.Location = New System.Drawing.Point(275, 177)
        Me.txt_house_zip_bottom_2.MaxLength = 4
        Me.txt_house_zip_bottom_2.Name = "txt_house_zip_bottom_2"
        Me.txt_house_zip_bottom_2.Size = New System.Drawing.Size(48, 19)
        Me.txt_house_zip_bottom_2.TabIndex = 124
        Me.txt_house_zip_bottom_2.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txt_house_zip_top_2
        '
        Me.txt_house_zip_top_2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt_house_zip_top_2.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txt_house_zip_top_2.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txt_house_zip_top_2.LmitType = SybeRio.LimitTextBox.num_LmitType.NUMERIC
        Me.txt_house_zip_top_2.Location = New System.Drawing.Point(209, 177)
        Me.txt_house_zip_top_2.MaxLength = 3
        Me.txt_house_zip_top_2.Name = "txt_house_zip_top_2"
        Me.txt_house_zip_top_2.Size = New System.Drawing.Size(48, 19)
        Me.txt_house_zip_top_2.TabIndex = 123
        Me.txt_house_zip_top_2.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txt_house_building_area_2
        '
        Me.txt_house_building_area_2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt_house_building_area_2.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txt_house_building_area_2.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txt_house_building_area_2.LmitType = SybeRio.LimitTextBox.num_LmitType.DECIMAL_NUM
        Me.txt_house_building_area_2.Location = New System.Drawing.Point(209, 444)
        Me.txt_house_building_area_2.MaxLength = 5
        Me.txt_house_building_area_2.Name = "txt_house_building_area_2"
        Me.txt_house_building_area_2.Size = New System.Drawing.Size(85, 19)
        Me.txt_house_building_area_2.TabIndex = 141
        Me.txt_house_building_area_2.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txt_house_land_area_2
        '
        Me.txt_house_land_area_2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt_house_land_area_2.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txt_house_land_area_2.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txt_house_land_area_2.LmitType = SybeRio.LimitTextBox.num_LmitType.DECIMAL_NUM
        Me.txt_house_land_area_2.Location = New System.Drawing.Point(209, 469)
        Me.txt_house_land_area_2.MaxLength = 5
        Me.txt_house_land_area_2.Name = "txt_house_land_area_2"
        Me.txt_house_land_area_2.Size = New System.Drawing.Size(85, 19)
        Me.txt_house_land_area_2.TabIndex = 139
        Me.txt_house_land_area_2.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txt_house_parking_2
        '
        Me.txt_house_parking_2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt_house_parking_2.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txt_house_parking_2.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txt_house_parking_2.LmitType = SybeRio.LimitTextBox.num_LmitType.NUMERIC
        Me.txt_house_parking_2.Location = New System.Drawing.Point(210, 495)
        Me.txt_house_parking_2.MaxLength = 2
        Me.txt_house_parking_2.Name = "txt_house_parking_2"
        Me.txt_house_parking_2.Size = New System.Drawing.Size(47, 19)
        Me.txt_house_parking_2.TabIndex = 143
        Me.txt_house_parking_2.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txt_house_fax_bottom_2
        '
        Me.txt_house_fax_bottom_2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt_house_fax_bottom_2.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txt_house_fax_bottom_2.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txt_house_fax_bottom_2.LmitType = SybeRio.LimitTextBox.num_LmitType.NUMERIC
        Me.txt_house_fax_bottom_2.Location = New System.Drawing.Point(321, 272)
        Me.txt_house_fax_bottom_2.MaxLength = 4
        Me.txt_house_fax_bottom_2.Name = "txt_house_fax_bottom_2"
        Me.txt_house_fax_bottom_2.Size = New System.Drawing.Size(41, 19)
        Me.txt_house_fax_bottom_2.TabIndex = 132
        Me.txt_house_fax_bottom_2.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txt_house_fax_middle_2
        '
        Me.txt_house_fax_middle_2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt_house_fax_middle_2.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txt_house_fax_middle_2.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txt_house_fax_middle_2.LmitType = SybeRio.LimitTextBox.num_LmitType.NUMERIC
        Me.txt_house_fax_middle_2.Location = New System.Drawing.Point(265, 272)
        Me.txt_house_fax_middle_2.MaxLength = 4
        Me.txt_house_fax_middle_2.Name = "txt_house_fax_middle_2"
        Me.txt_house_fax_middle_2.Size = New System.Drawing.Size(41, 19)
        Me.txt_house_fax_middle_2.TabIndex = 131
        Me.txt_house_fax_middle_2.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txt_house_fax_top_2
        '
        Me.txt_house_fax_top_2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt_house_fax_top_2.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txt_house_fax_top_2.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txt_house_fax_top_2.LmitType = SybeRio.LimitTextBox.num_LmitType.NUMERIC
        Me.txt_house_fax_top_2.Location = New System.Drawing.Point(209, 272)
        Me.txt_house_fax_top_2.MaxLength = 5
        Me.txt_house_fax_top_2.Name = "txt_house_fax_top_2"
        Me.txt_house_fax_top_2.Size = New System.Drawing.Size(41, 19)
        Me.txt_house_fax_top_2.TabIndex = 130
        Me.txt_house_fax_top_2.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txt_house_phone_bottom_2
        '
        Me.txt_house_phone_bottom_2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt_house_phone_bottom_2.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txt_house_phone_bottom_2.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txt_house_phone_bottom_2.LmitType = SybeRio.LimitTextBox.num_LmitType.NUMERIC
        Me.txt_house_phone_bottom_2.Location = New System.Drawing.Point(321, 246)
        Me.txt_house_phone_bottom_2.MaxLength = 4
        Me.txt_house_phone_bottom_2.Name = "txt_house_phone_bottom_2"
        Me.txt_house_phone_bottom_2.Size = New System.Drawing.Size(41, 19)
        Me.txt_house_phone_bottom_2.TabIndex = 129
        Me.txt_house_phone_bottom_2.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txt_house_phone_middle_2
        '
        Me.txt_house_phone_middle_2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt_house_phone_middle_2.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txt_house_phone_middle_2.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txt_house_phone_middle_2.LmitType = SybeRio.LimitTextBox.num_LmitType.NUMERIC
        Me.txt_house_phone_middle_2.Location = New System.Drawing.Point(265, 246)
        Me.txt_house_phone_middle_2.MaxLength = 4
        Me.txt_house_phone_middle_2.Name = "txt_house_phone_middle_2"
        Me.txt_house_phone_middle_2.Size = New System.Drawing.Size(41, 19)
        Me.txt_house_phone_middle_2.TabIndex = 128
        Me.txt_house_phone_middle_2.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txt_house_phone_top_2
        '
        Me.txt_house_phone_top_2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt_house_phone_top_2.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txt_house_phone_top_2.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txt_house_phone_top_2.LmitType = SybeRio.LimitTextBox.num_LmitType.NUMERIC
        Me.txt_house_phone_top_2.Location = New System.Drawing.Point(209, 246)
        Me.txt_house_phone_top_2.MaxLength = 5
        Me.txt_house_phone_top_2.Name = "txt_house_phone_top_2"
        Me.txt_house_phone_top_2.Size = New System.Drawing.Size(41, 19)
        Me.txt_house_phone_top_2.TabIndex = 127
        Me.txt_house_phone_top_2.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'cmb_house_build_years_2
        '
        Me.cmb_house_build_years_2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmb_house_build_years_2.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cmb_house_build_years_2.Items.AddRange(New Object() {"1900", "1901", "1902", "1903", "1904", "1905", "1906", "1907", "1908", "1909", "1910", "1911", "1912", "1913", "1914", "1915", "1916", "1917", "1918", "1919", "1920", "1921", "1922", "1923", "1924", "1925", "1926", "1927", "1928", "1929", "1930", "1931", "1932", "1933", "1934", "1935", "1936", "1937", "1938", "1939", "1940", "1941", "1942", "1943", "1944", "1945", "1946", "1947", "1948", "1949", "1950", "1951", "1952", "1953", "1954", "1955", "1956", "1957", "1958", "1959", "1960", "1961", "1962", "1963", "1964", "1965", "1966", "1967", "1968", "1969", "1970", "1971", "1972", "1973", "1974", "1975", "1976", "1977", "1978", "1979", "1980", "1981", "1982", "1983", "1984", "1985", "1986", "1987", "1988", "1989", "1990", "1991", "1992", "1993", "1994", "1995", "1996", "1997", "1998", "1999", "2000", "2001", "2002", "2003", "2004", "2005", "2006", "2007"})
        Me.cmb_house_build_years_2.Location = New System.Drawing.Point(208, 418)
        Me.cmb_house_build_years_2.Name = "cmb_house_build_years_2"
    End Sub

End Class
