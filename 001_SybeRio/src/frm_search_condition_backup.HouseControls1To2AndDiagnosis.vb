Partial Public Class frm_search_condition_backup
    Inherits System.Windows.Forms.Form

#Region " Windows フォーム デザイナで生成されたコード "

    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponentPart8()
        '
        'cmb_house_build_years_2
        '
        Me.cmb_house_build_years_2.Size = New System.Drawing.Size(177, 20)
        Me.cmb_house_build_years_2.TabIndex = 137
        '
        'cmb_house_building_unit_2
        '
        Me.cmb_house_building_unit_2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmb_house_building_unit_2.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cmb_house_building_unit_2.Items.AddRange(New Object() {"㎡", "坪"})
        Me.cmb_house_building_unit_2.Location = New System.Drawing.Point(293, 444)
        Me.cmb_house_building_unit_2.Name = "cmb_house_building_unit_2"
        Me.cmb_house_building_unit_2.Size = New System.Drawing.Size(91, 20)
        Me.cmb_house_building_unit_2.TabIndex = 142
        '
        'cmb_house_land_unit_2
        '
        Me.cmb_house_land_unit_2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmb_house_land_unit_2.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cmb_house_land_unit_2.Items.AddRange(New Object() {"㎡", "坪"})
        Me.cmb_house_land_unit_2.Location = New System.Drawing.Point(293, 468)
        Me.cmb_house_land_unit_2.Name = "cmb_house_land_unit_2"
        Me.cmb_house_land_unit_2.Size = New System.Drawing.Size(91, 20)
        Me.cmb_house_land_unit_2.TabIndex = 140
        '
        'lbl_house_fax_top_hihun2_2
        '
        Me.lbl_house_fax_top_hihun2_2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_house_fax_top_hihun2_2.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lbl_house_fax_top_hihun2_2.Location = New System.Drawing.Point(306, 272)
        Me.lbl_house_fax_top_hihun2_2.Name = "lbl_house_fax_top_hihun2_2"
        Me.lbl_house_fax_top_hihun2_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbl_house_fax_top_hihun2_2.Size = New System.Drawing.Size(15, 19)
        Me.lbl_house_fax_top_hihun2_2.TabIndex = 148
        Me.lbl_house_fax_top_hihun2_2.Text = "-"
        Me.lbl_house_fax_top_hihun2_2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'cmb_house_layout_2
        '
        Me.cmb_house_layout_2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmb_house_layout_2.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cmb_house_layout_2.Location = New System.Drawing.Point(209, 343)
        Me.cmb_house_layout_2.Name = "cmb_house_layout_2"
        Me.cmb_house_layout_2.Size = New System.Drawing.Size(177, 20)
        Me.cmb_house_layout_2.TabIndex = 138
        '
        'cmb_house_building_structure_2
        '
        Me.cmb_house_building_structure_2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmb_house_building_structure_2.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cmb_house_building_structure_2.Location = New System.Drawing.Point(208, 319)
        Me.cmb_house_building_structure_2.Name = "cmb_house_building_structure_2"
        Me.cmb_house_building_structure_2.Size = New System.Drawing.Size(177, 20)
        Me.cmb_house_building_structure_2.TabIndex = 136
        '
        'cmb_house_maker_2
        '
        Me.cmb_house_maker_2.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cmb_house_maker_2.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.cmb_house_maker_2.Location = New System.Drawing.Point(209, 393)
        Me.cmb_house_maker_2.Name = "cmb_house_maker_2"
        Me.cmb_house_maker_2.Size = New System.Drawing.Size(177, 20)
        Me.cmb_house_maker_2.TabIndex = 135
        '
        'lbl_house_fax_top_hihun1_2
        '
        Me.lbl_house_fax_top_hihun1_2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_house_fax_top_hihun1_2.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lbl_house_fax_top_hihun1_2.Location = New System.Drawing.Point(250, 272)
        Me.lbl_house_fax_top_hihun1_2.Name = "lbl_house_fax_top_hihun1_2"
        Me.lbl_house_fax_top_hihun1_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbl_house_fax_top_hihun1_2.Size = New System.Drawing.Size(15, 19)
        Me.lbl_house_fax_top_hihun1_2.TabIndex = 147
        Me.lbl_house_fax_top_hihun1_2.Text = "-"
        Me.lbl_house_fax_top_hihun1_2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'cmb_house_building_type_2
        '
        Me.cmb_house_building_type_2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmb_house_building_type_2.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cmb_house_building_type_2.Location = New System.Drawing.Point(208, 294)
        Me.cmb_house_building_type_2.Name = "cmb_house_building_type_2"
        Me.cmb_house_building_type_2.Size = New System.Drawing.Size(177, 20)
        Me.cmb_house_building_type_2.TabIndex = 134
        '
        'lbl_house_phone_hihun2_2
        '
        Me.lbl_house_phone_hihun2_2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_house_phone_hihun2_2.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lbl_house_phone_hihun2_2.Location = New System.Drawing.Point(306, 246)
        Me.lbl_house_phone_hihun2_2.Name = "lbl_house_phone_hihun2_2"
        Me.lbl_house_phone_hihun2_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbl_house_phone_hihun2_2.Size = New System.Drawing.Size(15, 19)
        Me.lbl_house_phone_hihun2_2.TabIndex = 146
        Me.lbl_house_phone_hihun2_2.Text = "-"
        Me.lbl_house_phone_hihun2_2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'cmb_house_Possession_2
        '
        Me.cmb_house_Possession_2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmb_house_Possession_2.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cmb_house_Possession_2.Location = New System.Drawing.Point(209, 369)
        Me.cmb_house_Possession_2.Name = "cmb_house_Possession_2"
        Me.cmb_house_Possession_2.Size = New System.Drawing.Size(177, 20)
        Me.cmb_house_Possession_2.TabIndex = 133
        '
        'lbl_house_phone_hihun1_2
        '
        Me.lbl_house_phone_hihun1_2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_house_phone_hihun1_2.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lbl_house_phone_hihun1_2.Location = New System.Drawing.Point(250, 246)
        Me.lbl_house_phone_hihun1_2.Name = "lbl_house_phone_hihun1_2"
        Me.lbl_house_phone_hihun1_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbl_house_phone_hihun1_2.Size = New System.Drawing.Size(15, 19)
        Me.lbl_house_phone_hihun1_2.TabIndex = 145
        Me.lbl_house_phone_hihun1_2.Text = "-"
        Me.lbl_house_phone_hihun1_2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_house_zip_hihun_2
        '
        Me.lbl_house_zip_hihun_2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_house_zip_hihun_2.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lbl_house_zip_hihun_2.Location = New System.Drawing.Point(257, 177)
        Me.lbl_house_zip_hihun_2.Name = "lbl_house_zip_hihun_2"
        Me.lbl_house_zip_hihun_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbl_house_zip_hihun_2.Size = New System.Drawing.Size(18, 19)
        Me.lbl_house_zip_hihun_2.TabIndex = 144
        Me.lbl_house_zip_hihun_2.Text = "-"
        Me.lbl_house_zip_hihun_2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txt_house_address2_2
        '
        Me.txt_house_address2_2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt_house_address2_2.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txt_house_address2_2.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.txt_house_address2_2.Location = New System.Drawing.Point(208, 223)
        Me.txt_house_address2_2.MaxLength = 150
        Me.txt_house_address2_2.Name = "txt_house_address2_2"
        Me.txt_house_address2_2.Size = New System.Drawing.Size(177, 19)
        Me.txt_house_address2_2.TabIndex = 126
        '
        'txt_house_address1_2
        '
        Me.txt_house_address1_2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt_house_address1_2.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txt_house_address1_2.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.txt_house_address1_2.Location = New System.Drawing.Point(209, 200)
        Me.txt_house_address1_2.MaxLength = 300
        Me.txt_house_address1_2.Name = "txt_house_address1_2"
        Me.txt_house_address1_2.Size = New System.Drawing.Size(177, 19)
        Me.txt_house_address1_2.TabIndex = 125
        '
        'txt_house_name_2
        '
        Me.txt_house_name_2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt_house_name_2.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txt_house_name_2.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.txt_house_name_2.Location = New System.Drawing.Point(208, 152)
        Me.txt_house_name_2.MaxLength = 50
        Me.txt_house_name_2.Name = "txt_house_name_2"
        Me.txt_house_name_2.Size = New System.Drawing.Size(177, 19)
        Me.txt_house_name_2.TabIndex = 122
        '
        'txt_house_zip_bottom_1
        '
        Me.txt_house_zip_bottom_1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt_house_zip_bottom_1.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txt_house_zip_bottom_1.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txt_house_zip_bottom_1.LmitType = LimitTextBox.num_LmitType.NUMERIC
        Me.txt_house_zip_bottom_1.Location = New System.Drawing.Point(91, 178)
        Me.txt_house_zip_bottom_1.MaxLength = 4
        Me.txt_house_zip_bottom_1.Name = "txt_house_zip_bottom_1"
        Me.txt_house_zip_bottom_1.Size = New System.Drawing.Size(48, 19)
        Me.txt_house_zip_bottom_1.TabIndex = 97
        Me.txt_house_zip_bottom_1.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txt_house_zip_top_1
        '
        Me.txt_house_zip_top_1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt_house_zip_top_1.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txt_house_zip_top_1.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txt_house_zip_top_1.LmitType = LimitTextBox.num_LmitType.NUMERIC
        Me.txt_house_zip_top_1.Location = New System.Drawing.Point(25, 178)
        Me.txt_house_zip_top_1.MaxLength = 3
        Me.txt_house_zip_top_1.Name = "txt_house_zip_top_1"
        Me.txt_house_zip_top_1.Size = New System.Drawing.Size(48, 19)
        Me.txt_house_zip_top_1.TabIndex = 96
        Me.txt_house_zip_top_1.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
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
        'txt_house_fax_bottom_1
        '
        Me.txt_house_fax_bottom_1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt_house_fax_bottom_1.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txt_house_fax_bottom_1.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txt_house_fax_bottom_1.LmitType = LimitTextBox.num_LmitType.NUMERIC
        Me.txt_house_fax_bottom_1.Location = New System.Drawing.Point(137, 272)
        Me.txt_house_fax_bottom_1.MaxLength = 4
        Me.txt_house_fax_bottom_1.Name = "txt_house_fax_bottom_1"
        Me.txt_house_fax_bottom_1.Size = New System.Drawing.Size(41, 19)
        Me.txt_house_fax_bottom_1.TabIndex = 105
        Me.txt_house_fax_bottom_1.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txt_house_fax_middle_1
        '
        Me.txt_house_fax_middle_1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt_house_fax_middle_1.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txt_house_fax_middle_1.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txt_house_fax_middle_1.LmitType = LimitTextBox.num_LmitType.NUMERIC
        Me.txt_house_fax_middle_1.Location = New System.Drawing.Point(81, 272)
        Me.txt_house_fax_middle_1.MaxLength = 4
        Me.txt_house_fax_middle_1.Name = "txt_house_fax_middle_1"
        Me.txt_house_fax_middle_1.Size = New System.Drawing.Size(41, 19)
        Me.txt_house_fax_middle_1.TabIndex = 104
        Me.txt_house_fax_middle_1.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txt_house_fax_top_1
        '
        Me.txt_house_fax_top_1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt_house_fax_top_1.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txt_house_fax_top_1.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txt_house_fax_top_1.LmitType = LimitTextBox.num_LmitType.NUMERIC
        Me.txt_house_fax_top_1.Location = New System.Drawing.Point(25, 272)
        Me.txt_house_fax_top_1.MaxLength = 5
        Me.txt_house_fax_top_1.Name = "txt_house_fax_top_1"
        Me.txt_house_fax_top_1.Size = New System.Drawing.Size(41, 19)
        Me.txt_house_fax_top_1.TabIndex = 103
        Me.txt_house_fax_top_1.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txt_house_phone_bottom_1
        '
        Me.txt_house_phone_bottom_1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt_house_phone_bottom_1.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txt_house_phone_bottom_1.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txt_house_phone_bottom_1.LmitType = LimitTextBox.num_LmitType.NUMERIC
        Me.txt_house_phone_bottom_1.Location = New System.Drawing.Point(137, 247)
        Me.txt_house_phone_bottom_1.MaxLength = 4
        Me.txt_house_phone_bottom_1.Name = "txt_house_phone_bottom_1"
        Me.txt_house_phone_bottom_1.Size = New System.Drawing.Size(41, 19)
        Me.txt_house_phone_bottom_1.TabIndex = 102
        Me.txt_house_phone_bottom_1.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txt_house_phone_middle_1
        '
        Me.txt_house_phone_middle_1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt_house_phone_middle_1.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txt_house_phone_middle_1.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txt_house_phone_middle_1.LmitType = LimitTextBox.num_LmitType.NUMERIC
        Me.txt_house_phone_middle_1.Location = New System.Drawing.Point(81, 247)
        Me.txt_house_phone_middle_1.MaxLength = 4
        Me.txt_house_phone_middle_1.Name = "txt_house_phone_middle_1"
        Me.txt_house_phone_middle_1.Size = New System.Drawing.Size(41, 19)
        Me.txt_house_phone_middle_1.TabIndex = 101
        Me.txt_house_phone_middle_1.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txt_house_phone_top_1
        '
        Me.txt_house_phone_top_1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt_house_phone_top_1.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txt_house_phone_top_1.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txt_house_phone_top_1.LmitType = LimitTextBox.num_LmitType.NUMERIC
        Me.txt_house_phone_top_1.Location = New System.Drawing.Point(25, 247)
        Me.txt_house_phone_top_1.MaxLength = 5
        Me.txt_house_phone_top_1.Name = "txt_house_phone_top_1"
        Me.txt_house_phone_top_1.Size = New System.Drawing.Size(41, 19)
        Me.txt_house_phone_top_1.TabIndex = 100
        Me.txt_house_phone_top_1.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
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
        'lbl_house_fax_top_hihun2_1
        '
        Me.lbl_house_fax_top_hihun2_1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_house_fax_top_hihun2_1.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lbl_house_fax_top_hihun2_1.Location = New System.Drawing.Point(122, 272)
        Me.lbl_house_fax_top_hihun2_1.Name = "lbl_house_fax_top_hihun2_1"
        Me.lbl_house_fax_top_hihun2_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbl_house_fax_top_hihun2_1.Size = New System.Drawing.Size(15, 19)
        Me.lbl_house_fax_top_hihun2_1.TabIndex = 121
        Me.lbl_house_fax_top_hihun2_1.Text = "-"
        Me.lbl_house_fax_top_hihun2_1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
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
        'lbl_house_fax_top_hihun1_1
        '
        Me.lbl_house_fax_top_hihun1_1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_house_fax_top_hihun1_1.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lbl_house_fax_top_hihun1_1.Location = New System.Drawing.Point(66, 272)
        Me.lbl_house_fax_top_hihun1_1.Name = "lbl_house_fax_top_hihun1_1"
        Me.lbl_house_fax_top_hihun1_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbl_house_fax_top_hihun1_1.Size = New System.Drawing.Size(15, 19)
        Me.lbl_house_fax_top_hihun1_1.TabIndex = 120
        Me.lbl_house_fax_top_hihun1_1.Text = "-"
        Me.lbl_house_fax_top_hihun1_1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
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
        'lbl_house_phone_hihun2_1
        '
        Me.lbl_house_phone_hihun2_1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_house_phone_hihun2_1.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lbl_house_phone_hihun2_1.Location = New System.Drawing.Point(122, 247)
        Me.lbl_house_phone_hihun2_1.Name = "lbl_house_phone_hihun2_1"
        Me.lbl_house_phone_hihun2_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbl_house_phone_hihun2_1.Size = New System.Drawing.Size(15, 19)
        Me.lbl_house_phone_hihun2_1.TabIndex = 119
        Me.lbl_house_phone_hihun2_1.Text = "-"
        Me.lbl_house_phone_hihun2_1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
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
        'lbl_house_phone_hihun1_1
        '
        Me.lbl_house_phone_hihun1_1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_house_phone_hihun1_1.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lbl_house_phone_hihun1_1.Location = New System.Drawing.Point(66, 247)
        Me.lbl_house_phone_hihun1_1.Name = "lbl_house_phone_hihun1_1"
        Me.lbl_house_phone_hihun1_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbl_house_phone_hihun1_1.Size = New System.Drawing.Size(15, 19)
        Me.lbl_house_phone_hihun1_1.TabIndex = 118
        Me.lbl_house_phone_hihun1_1.Text = "-"
        Me.lbl_house_phone_hihun1_1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_house_zip_hihun_1
        '
        Me.lbl_house_zip_hihun_1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_house_zip_hihun_1.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lbl_house_zip_hihun_1.Location = New System.Drawing.Point(73, 178)
        Me.lbl_house_zip_hihun_1.Name = "lbl_house_zip_hihun_1"
        Me.lbl_house_zip_hihun_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbl_house_zip_hihun_1.Size = New System.Drawing.Size(18, 19)
        Me.lbl_house_zip_hihun_1.TabIndex = 117
        Me.lbl_house_zip_hihun_1.Text = "-"
        Me.lbl_house_zip_hihun_1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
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
        'cmb_House_Condition6
        '
        Me.cmb_House_Condition6.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmb_House_Condition6.Enabled = False
        Me.cmb_House_Condition6.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cmb_House_Condition6.Items.AddRange(New Object() {"を含む", "を含まない", "である", "でない", "以上", "以下"})
        Me.cmb_House_Condition6.Location = New System.Drawing.Point(306, 120)
        Me.cmb_House_Condition6.Name = "cmb_House_Condition6"
        Me.cmb_House_Condition6.Size = New System.Drawing.Size(84, 20)
        Me.cmb_House_Condition6.TabIndex = 62
        '
        'cmb_House_Condition5
        '
        Me.cmb_House_Condition5.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmb_House_Condition5.Enabled = False
        Me.cmb_House_Condition5.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cmb_House_Condition5.Items.AddRange(New Object() {"を含む", "を含まない", "である", "でない", "以上", "以下"})
        Me.cmb_House_Condition5.Location = New System.Drawing.Point(306, 99)
        Me.cmb_House_Condition5.Name = "cmb_House_Condition5"
        Me.cmb_House_Condition5.Size = New System.Drawing.Size(84, 20)
        Me.cmb_House_Condition5.TabIndex = 61
        '
        'cmb_House_Condition4
        '
        Me.cmb_House_Condition4.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmb_House_Condition4.Enabled = False
        Me.cmb_House_Condition4.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cmb_House_Condition4.Items.AddRange(New Object() {"を含む", "を含まない", "である", "でない", "以上", "以下"})
        Me.cmb_House_Condition4.Location = New System.Drawing.Point(306, 78)
        Me.cmb_House_Condition4.Name = "cmb_House_Condition4"
        Me.cmb_House_Condition4.Size = New System.Drawing.Size(84, 20)
        Me.cmb_House_Condition4.TabIndex = 60
        '
        'cmb_House6
        '
        Me.cmb_House6.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmb_House6.Enabled = False
        Me.cmb_House6.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cmb_House6.Items.AddRange(New Object() {"物件名", "郵便番号", "物件住所", "マンション名など", "電話番号", "FAX", "所有形態", "建築形態", "ハウスメーカー", "建築構造", "築年度", "間取り", "土地面積", "建築面積", "駐車場台数", "共通ID"})
        Me.cmb_House6.Location = New System.Drawing.Point(19, 120)
        Me.cmb_House6.Name = "cmb_House6"
        Me.cmb_House6.Size = New System.Drawing.Size(105, 20)
        Me.cmb_House6.TabIndex = 56
        '
        'cmb_House5
        '
        Me.cmb_House5.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmb_House5.Enabled = False
        Me.cmb_House5.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cmb_House5.Items.AddRange(New Object() {"物件名", "郵便番号", "物件住所", "マンション名など", "電話番号", "FAX", "所有形態", "建築形態", "ハウスメーカー", "建築構造", "築年度", "間取り", "土地面積", "建築面積", "駐車場台数", "共通ID"})
        Me.cmb_House5.Location = New System.Drawing.Point(19, 99)
        Me.cmb_House5.Name = "cmb_House5"
        Me.cmb_House5.Size = New System.Drawing.Size(105, 20)
        Me.cmb_House5.TabIndex = 55
        '
        'cmb_House4
        '
        Me.cmb_House4.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmb_House4.Enabled = False
        Me.cmb_House4.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cmb_House4.Items.AddRange(New Object() {"物件名", "郵便番号", "物件住所", "マンション名など", "電話番号", "FAX", "所有形態", "建築形態", "ハウスメーカー", "建築構造", "築年度", "間取り", "土地面積", "建築面積", "駐車場台数", "共通ID"})
        Me.cmb_House4.Location = New System.Drawing.Point(19, 78)
        Me.cmb_House4.Name = "cmb_House4"
        Me.cmb_House4.Size = New System.Drawing.Size(105, 20)
        Me.cmb_House4.TabIndex = 54
        '
        'chk_House6
        '
        Me.chk_House6.Location = New System.Drawing.Point(3, 120)
        Me.chk_House6.Name = "chk_House6"
        Me.chk_House6.Size = New System.Drawing.Size(16, 21)
        Me.chk_House6.TabIndex = 53
        '
        'chk_House5
        '
        Me.chk_House5.Location = New System.Drawing.Point(3, 99)
        Me.chk_House5.Name = "chk_House5"
        Me.chk_House5.Size = New System.Drawing.Size(16, 21)
        Me.chk_House5.TabIndex = 52
        '
        'chk_House4
        '
        Me.chk_House4.Location = New System.Drawing.Point(3, 79)
        Me.chk_House4.Name = "chk_House4"
        Me.chk_House4.Size = New System.Drawing.Size(16, 21)
        Me.chk_House4.TabIndex = 51
        '
        'cmb_House_Condition3
        '
        Me.cmb_House_Condition3.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmb_House_Condition3.Enabled = False
        Me.cmb_House_Condition3.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cmb_House_Condition3.Items.AddRange(New Object() {"を含む", "を含まない", "である", "でない", "以上", "以下"})
        Me.cmb_House_Condition3.Location = New System.Drawing.Point(306, 57)
        Me.cmb_House_Condition3.Name = "cmb_House_Condition3"
        Me.cmb_House_Condition3.Size = New System.Drawing.Size(84, 20)
        Me.cmb_House_Condition3.TabIndex = 24
        '
        'cmb_House3
        '
        Me.cmb_House3.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmb_House3.Enabled = False
        Me.cmb_House3.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cmb_House3.Items.AddRange(New Object() {"物件名", "郵便番号", "物件住所", "マンション名など", "電話番号", "FAX", "所有形態", "建築形態", "ハウスメーカー", "建築構造", "築年度", "間取り", "土地面積", "建築面積", "駐車場台数", "共通ID"})
        Me.cmb_House3.Location = New System.Drawing.Point(19, 57)
        Me.cmb_House3.Name = "cmb_House3"
        Me.cmb_House3.Size = New System.Drawing.Size(105, 20)
        Me.cmb_House3.TabIndex = 22
        '
        'cmb_House_Condition2
        '
        Me.cmb_House_Condition2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmb_House_Condition2.Enabled = False
        Me.cmb_House_Condition2.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cmb_House_Condition2.Items.AddRange(New Object() {"を含む", "を含まない", "である", "でない", "以上", "以下"})
        Me.cmb_House_Condition2.Location = New System.Drawing.Point(306, 36)
        Me.cmb_House_Condition2.Name = "cmb_House_Condition2"
        Me.cmb_House_Condition2.Size = New System.Drawing.Size(84, 20)
        Me.cmb_House_Condition2.TabIndex = 21
        '
        'cmb_House2
        '
        Me.cmb_House2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmb_House2.Enabled = False
        Me.cmb_House2.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cmb_House2.Items.AddRange(New Object() {"物件名", "郵便番号", "物件住所", "マンション名など", "電話番号", "FAX", "所有形態", "建築形態", "ハウスメーカー", "建築構造", "築年度", "間取り", "土地面積", "建築面積", "駐車場台数", "共通ID"})
        Me.cmb_House2.Location = New System.Drawing.Point(19, 36)
        Me.cmb_House2.Name = "cmb_House2"
        Me.cmb_House2.Size = New System.Drawing.Size(105, 20)
        Me.cmb_House2.TabIndex = 19
        '
        'cmb_House_Condition1
        '
        Me.cmb_House_Condition1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmb_House_Condition1.Enabled = False
        Me.cmb_House_Condition1.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cmb_House_Condition1.Items.AddRange(New Object() {"を含む", "を含まない", "である", "でない", "以上", "以下"})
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
        'chk_House3
        '
        Me.chk_House3.Location = New System.Drawing.Point(3, 58)
        Me.chk_House3.Name = "chk_House3"
        Me.chk_House3.Size = New System.Drawing.Size(16, 21)
        Me.chk_House3.TabIndex = 3
        '
        'chk_House2
        '
        Me.chk_House2.Location = New System.Drawing.Point(3, 36)
        Me.chk_House2.Name = "chk_House2"
        Me.chk_House2.Size = New System.Drawing.Size(16, 21)
        Me.chk_House2.TabIndex = 2
        '
        'chk_House1
        '
        Me.chk_House1.Location = New System.Drawing.Point(3, 15)
        Me.chk_House1.Name = "chk_House1"
        Me.chk_House1.Size = New System.Drawing.Size(16, 21)
        Me.chk_House1.TabIndex = 1
        '
        'grp_diagnosis
        '
        Me.grp_diagnosis.BackColor = System.Drawing.Color.FromArgb(CType(CType(130, Byte), Integer), CType(CType(195, Byte), Integer), CType(CType(240, Byte), Integer))
        Me.grp_diagnosis.Controls.Add(Me.lbl_diagnosis_day_4)
        Me.grp_diagnosis.Controls.Add(Me.lbl_diagnosis_month_4)
        Me.grp_diagnosis.Controls.Add(Me.lbl_diagnosis_year_4)
        Me.grp_diagnosis.Controls.Add(Me.cmb_diagnosis_day_4)
        Me.grp_diagnosis.Controls.Add(Me.cmb_diagnosis_month_4)
        Me.grp_diagnosis.Controls.Add(Me.cmb_diagnosis_year_4)
        Me.grp_diagnosis.Controls.Add(Me.cmb_diagnosis_div2_4)
        Me.grp_diagnosis.Controls.Add(Me.cmb_diagnosis_div1_4)
        Me.grp_diagnosis.Controls.Add(Me.cmb_diagnosis_person_4)
        Me.grp_diagnosis.Controls.Add(Me.lbl_diagnosis_day_2)
        Me.grp_diagnosis.Controls.Add(Me.lbl_diagnosis_month_2)
        Me.grp_diagnosis.Controls.Add(Me.lbl_diagnosis_year_2)
        Me.grp_diagnosis.Controls.Add(Me.cmb_diagnosis_day_2)
        Me.grp_diagnosis.Controls.Add(Me.cmb_diagnosis_month_2)
        Me.grp_diagnosis.Controls.Add(Me.cmb_diagnosis_year_2)
        Me.grp_diagnosis.Controls.Add(Me.cmb_diagnosis_div2_2)
        Me.grp_diagnosis.Controls.Add(Me.cmb_diagnosis_div1_2)
        Me.grp_diagnosis.Controls.Add(Me.cmb_diagnosis_person_2)
        Me.grp_diagnosis.Controls.Add(Me.lbl_diagnosis_day_3)
        Me.grp_diagnosis.Controls.Add(Me.lbl_diagnosis_month_3)
        Me.grp_diagnosis.Controls.Add(Me.lbl_diagnosis_year_3)
        Me.grp_diagnosis.Controls.Add(Me.cmb_diagnosis_day_3)
        Me.grp_diagnosis.Controls.Add(Me.cmb_diagnosis_month_3)
        Me.grp_diagnosis.Controls.Add(Me.cmb_diagnosis_year_3)
        Me.grp_diagnosis.Controls.Add(Me.cmb_diagnosis_div2_3)
        Me.grp_diagnosis.Controls.Add(Me.cmb_diagnosis_div1_3)
        Me.grp_diagnosis.Controls.Add(Me.cmb_diagnosis_person_3)
        Me.grp_diagnosis.Controls.Add(Me.lbl_diagnosis_day_1)
        Me.grp_diagnosis.Controls.Add(Me.lbl_diagnosis_month_1)
        Me.grp_diagnosis.Controls.Add(Me.lbl_diagnosis_year_1)
        Me.grp_diagnosis.Controls.Add(Me.cmb_diagnosis_day_1)
        Me.grp_diagnosis.Controls.Add(Me.cmb_diagnosis_month_1)
        Me.grp_diagnosis.Controls.Add(Me.cmb_diagnosis_year_1)
        Me.grp_diagnosis.Controls.Add(Me.cmb_diagnosis_div2_1)
        Me.grp_diagnosis.Controls.Add(Me.cmb_diagnosis_div1_1)
        Me.grp_diagnosis.Controls.Add(Me.cmb_diagnosis_person_1)
        Me.grp_diagnosis.Controls.Add(Me.cmb_diagnosis_Condition4)
        Me.grp_diagnosis.Controls.Add(Me.cmb_diagnosis4)
        Me.grp_diagnosis.Controls.Add(Me.cmb_diagnosis_Condition3)
        Me.grp_diagnosis.Controls.Add(Me.cmb_diagnosis3)
        Me.grp_diagnosis.Controls.Add(Me.cmb_diagnosis_Condition2)
        Me.grp_diagnosis.Controls.Add(Me.cmb_diagnosis2)
        Me.grp_diagnosis.Controls.Add(Me.cmb_diagnosis_Condition1)
        Me.grp_diagnosis.Controls.Add(Me.cmb_diagnosis1)
        Me.grp_diagnosis.Controls.Add(Me.chk_diagnosis4)
        Me.grp_diagnosis.Controls.Add(Me.chk_diagnosis3)
        Me.grp_diagnosis.Controls.Add(Me.chk_diagnosis2)
        Me.grp_diagnosis.Controls.Add(Me.chk_diagnosis1)
        Me.grp_diagnosis.Location = New System.Drawing.Point(415, 303)
        Me.grp_diagnosis.Name = "grp_diagnosis"
        Me.grp_diagnosis.Size = New System.Drawing.Size(392, 115)
        Me.grp_diagnosis.TabIndex = 22
        Me.grp_diagnosis.TabStop = False
        Me.grp_diagnosis.Text = "診断情報"
        '
        'lbl_diagnosis_day_4
        '
        Me.lbl_diagnosis_day_4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_diagnosis_day_4.Location = New System.Drawing.Point(379, 205)
        Me.lbl_diagnosis_day_4.Name = "lbl_diagnosis_day_4"
        Me.lbl_diagnosis_day_4.Size = New System.Drawing.Size(16, 20)
        Me.lbl_diagnosis_day_4.TabIndex = 214
        Me.lbl_diagnosis_day_4.Text = "日"
        Me.lbl_diagnosis_day_4.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_diagnosis_month_4
        '
        Me.lbl_diagnosis_month_4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_diagnosis_month_4.Location = New System.Drawing.Point(328, 205)
        Me.lbl_diagnosis_month_4.Name = "lbl_diagnosis_month_4"
        Me.lbl_diagnosis_month_4.Size = New System.Drawing.Size(16, 20)
        Me.lbl_diagnosis_month_4.TabIndex = 213
        Me.lbl_diagnosis_month_4.Text = "月"
        Me.lbl_diagnosis_month_4.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_diagnosis_year_4
        '
        Me.lbl_diagnosis_year_4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_diagnosis_year_4.Location = New System.Drawing.Point(271, 205)
        Me.lbl_diagnosis_year_4.Name = "lbl_diagnosis_year_4"
        Me.lbl_diagnosis_year_4.Size = New System.Drawing.Size(16, 20)
        Me.lbl_diagnosis_year_4.TabIndex = 212
        Me.lbl_diagnosis_year_4.Text = "年"
        Me.lbl_diagnosis_year_4.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'cmb_diagnosis_day_4
        '
        Me.cmb_diagnosis_day_4.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmb_diagnosis_day_4.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
    End Sub

#End Region

End Class
