Partial Class frm_search_condition_backup
    Inherits System.Windows.Forms.Form

  'メモ: 以下のプロシージャは Windows フォーム デザイナで必要です。
  'Windows フォーム デザイナを使用して変更できます。  
  'コード エディタを使って変更しないでください。
  <System.Diagnostics.DebuggerStepThrough()> _
  Private Sub InitializeComponentPart6()
    '
    'txt_common_id_6
    '
    Me.txt_common_id_6.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
    Me.txt_common_id_6.ImeMode = System.Windows.Forms.ImeMode.Disable
    Me.txt_common_id_6.LmitType = LimitTextBox.num_LmitType.ALPHANUM
    Me.txt_common_id_6.Location = New System.Drawing.Point(208, 566)
    Me.txt_common_id_6.MaxLength = 32
    Me.txt_common_id_6.Name = "txt_common_id_6"
    Me.txt_common_id_6.Size = New System.Drawing.Size(177, 19)
    Me.txt_common_id_6.TabIndex = 262
    '
    'txt_common_id_5
    '
    Me.txt_common_id_5.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
    Me.txt_common_id_5.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
    Me.txt_common_id_5.ImeMode = System.Windows.Forms.ImeMode.Disable
    Me.txt_common_id_5.LmitType = LimitTextBox.num_LmitType.ALPHANUM
    Me.txt_common_id_5.Location = New System.Drawing.Point(25, 566)
    Me.txt_common_id_5.MaxLength = 32
    Me.txt_common_id_5.Name = "txt_common_id_5"
    Me.txt_common_id_5.Size = New System.Drawing.Size(177, 19)
    Me.txt_common_id_5.TabIndex = 261
    '
    'txt_common_id_4
    '
    Me.txt_common_id_4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
    Me.txt_common_id_4.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
    Me.txt_common_id_4.ImeMode = System.Windows.Forms.ImeMode.Disable
    Me.txt_common_id_4.LmitType = LimitTextBox.num_LmitType.ALPHANUM
    Me.txt_common_id_4.Location = New System.Drawing.Point(208, 543)
    Me.txt_common_id_4.MaxLength = 32
    Me.txt_common_id_4.Name = "txt_common_id_4"
    Me.txt_common_id_4.Size = New System.Drawing.Size(177, 19)
    Me.txt_common_id_4.TabIndex = 260
    '
    'txt_common_id_3
    '
    Me.txt_common_id_3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
    Me.txt_common_id_3.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
    Me.txt_common_id_3.ImeMode = System.Windows.Forms.ImeMode.Disable
    Me.txt_common_id_3.LmitType = LimitTextBox.num_LmitType.ALPHANUM
    Me.txt_common_id_3.Location = New System.Drawing.Point(25, 543)
    Me.txt_common_id_3.MaxLength = 32
    Me.txt_common_id_3.Name = "txt_common_id_3"
    Me.txt_common_id_3.Size = New System.Drawing.Size(177, 19)
    Me.txt_common_id_3.TabIndex = 259
    '
    'txt_common_id_2
    '
    Me.txt_common_id_2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
    Me.txt_common_id_2.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
    Me.txt_common_id_2.ImeMode = System.Windows.Forms.ImeMode.Disable
    Me.txt_common_id_2.LmitType = LimitTextBox.num_LmitType.ALPHANUM
    Me.txt_common_id_2.Location = New System.Drawing.Point(208, 517)
    Me.txt_common_id_2.MaxLength = 32
    Me.txt_common_id_2.Name = "txt_common_id_2"
    Me.txt_common_id_2.Size = New System.Drawing.Size(177, 19)
    Me.txt_common_id_2.TabIndex = 258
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
    'txt_house_zip_bottom_6
    '
    Me.txt_house_zip_bottom_6.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
    Me.txt_house_zip_bottom_6.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
    Me.txt_house_zip_bottom_6.ImeMode = System.Windows.Forms.ImeMode.Disable
    Me.txt_house_zip_bottom_6.LmitType = LimitTextBox.num_LmitType.NUMERIC
    Me.txt_house_zip_bottom_6.Location = New System.Drawing.Point(656, 357)
    Me.txt_house_zip_bottom_6.MaxLength = 4
    Me.txt_house_zip_bottom_6.Name = "txt_house_zip_bottom_6"
    Me.txt_house_zip_bottom_6.Size = New System.Drawing.Size(48, 19)
    Me.txt_house_zip_bottom_6.TabIndex = 232
    Me.txt_house_zip_bottom_6.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
    '
    'txt_house_zip_top_6
    '
    Me.txt_house_zip_top_6.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
    Me.txt_house_zip_top_6.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
    Me.txt_house_zip_top_6.ImeMode = System.Windows.Forms.ImeMode.Disable
    Me.txt_house_zip_top_6.LmitType = LimitTextBox.num_LmitType.NUMERIC
    Me.txt_house_zip_top_6.Location = New System.Drawing.Point(590, 357)
    Me.txt_house_zip_top_6.MaxLength = 3
    Me.txt_house_zip_top_6.Name = "txt_house_zip_top_6"
    Me.txt_house_zip_top_6.Size = New System.Drawing.Size(48, 19)
    Me.txt_house_zip_top_6.TabIndex = 231
    Me.txt_house_zip_top_6.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
    '
    'txt_house_building_area_6
    '
    Me.txt_house_building_area_6.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
    Me.txt_house_building_area_6.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
    Me.txt_house_building_area_6.ImeMode = System.Windows.Forms.ImeMode.Disable
    Me.txt_house_building_area_6.LmitType = LimitTextBox.num_LmitType.DECIMAL_NUM
    Me.txt_house_building_area_6.Location = New System.Drawing.Point(590, 592)
    Me.txt_house_building_area_6.MaxLength = 5
    Me.txt_house_building_area_6.Name = "txt_house_building_area_6"
    Me.txt_house_building_area_6.Size = New System.Drawing.Size(85, 19)
    Me.txt_house_building_area_6.TabIndex = 249
    Me.txt_house_building_area_6.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
    '
    'txt_house_land_area_6
    '
    Me.txt_house_land_area_6.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
    Me.txt_house_land_area_6.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
    Me.txt_house_land_area_6.ImeMode = System.Windows.Forms.ImeMode.Disable
    Me.txt_house_land_area_6.LmitType = LimitTextBox.num_LmitType.DECIMAL_NUM
    Me.txt_house_land_area_6.Location = New System.Drawing.Point(590, 613)
    Me.txt_house_land_area_6.MaxLength = 5
    Me.txt_house_land_area_6.Name = "txt_house_land_area_6"
    Me.txt_house_land_area_6.Size = New System.Drawing.Size(85, 19)
    Me.txt_house_land_area_6.TabIndex = 247
    Me.txt_house_land_area_6.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
    '
    'txt_house_parking_6
    '
    Me.txt_house_parking_6.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
    Me.txt_house_parking_6.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
    Me.txt_house_parking_6.ImeMode = System.Windows.Forms.ImeMode.Disable
    Me.txt_house_parking_6.LmitType = LimitTextBox.num_LmitType.NUMERIC
    Me.txt_house_parking_6.Location = New System.Drawing.Point(589, 635)
    Me.txt_house_parking_6.MaxLength = 2
    Me.txt_house_parking_6.Name = "txt_house_parking_6"
    Me.txt_house_parking_6.Size = New System.Drawing.Size(47, 19)
    Me.txt_house_parking_6.TabIndex = 251
    Me.txt_house_parking_6.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
    '
    'txt_house_fax_bottom_6
    '
    Me.txt_house_fax_bottom_6.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
    Me.txt_house_fax_bottom_6.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
    Me.txt_house_fax_bottom_6.ImeMode = System.Windows.Forms.ImeMode.Disable
    Me.txt_house_fax_bottom_6.LmitType = LimitTextBox.num_LmitType.NUMERIC
    Me.txt_house_fax_bottom_6.Location = New System.Drawing.Point(702, 441)
    Me.txt_house_fax_bottom_6.MaxLength = 4
    Me.txt_house_fax_bottom_6.Name = "txt_house_fax_bottom_6"
    Me.txt_house_fax_bottom_6.Size = New System.Drawing.Size(41, 19)
    Me.txt_house_fax_bottom_6.TabIndex = 240
    Me.txt_house_fax_bottom_6.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
    '
    'txt_house_fax_middle_6
    '
    Me.txt_house_fax_middle_6.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
    Me.txt_house_fax_middle_6.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
    Me.txt_house_fax_middle_6.ImeMode = System.Windows.Forms.ImeMode.Disable
    Me.txt_house_fax_middle_6.LmitType = LimitTextBox.num_LmitType.NUMERIC
    Me.txt_house_fax_middle_6.Location = New System.Drawing.Point(646, 441)
    Me.txt_house_fax_middle_6.MaxLength = 4
    Me.txt_house_fax_middle_6.Name = "txt_house_fax_middle_6"
    Me.txt_house_fax_middle_6.Size = New System.Drawing.Size(41, 19)
    Me.txt_house_fax_middle_6.TabIndex = 239
    Me.txt_house_fax_middle_6.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
    '
    'txt_house_fax_top_6
    '
    Me.txt_house_fax_top_6.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
    Me.txt_house_fax_top_6.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
    Me.txt_house_fax_top_6.ImeMode = System.Windows.Forms.ImeMode.Disable
    Me.txt_house_fax_top_6.LmitType = LimitTextBox.num_LmitType.NUMERIC
    Me.txt_house_fax_top_6.Location = New System.Drawing.Point(589, 441)
    Me.txt_house_fax_top_6.MaxLength = 5
    Me.txt_house_fax_top_6.Name = "txt_house_fax_top_6"
    Me.txt_house_fax_top_6.Size = New System.Drawing.Size(42, 19)
    Me.txt_house_fax_top_6.TabIndex = 238
    Me.txt_house_fax_top_6.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
    '
    'txt_house_phone_bottom_6
    '
    Me.txt_house_phone_bottom_6.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
    Me.txt_house_phone_bottom_6.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
    Me.txt_house_phone_bottom_6.ImeMode = System.Windows.Forms.ImeMode.Disable
    Me.txt_house_phone_bottom_6.LmitType = LimitTextBox.num_LmitType.NUMERIC
    Me.txt_house_phone_bottom_6.Location = New System.Drawing.Point(702, 420)
    Me.txt_house_phone_bottom_6.MaxLength = 4
    Me.txt_house_phone_bottom_6.Name = "txt_house_phone_bottom_6"
    Me.txt_house_phone_bottom_6.Size = New System.Drawing.Size(41, 19)
    Me.txt_house_phone_bottom_6.TabIndex = 237
    Me.txt_house_phone_bottom_6.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
    '
    'txt_house_phone_middle_6
    '
    Me.txt_house_phone_middle_6.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
    Me.txt_house_phone_middle_6.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
    Me.txt_house_phone_middle_6.ImeMode = System.Windows.Forms.ImeMode.Disable
    Me.txt_house_phone_middle_6.LmitType = LimitTextBox.num_LmitType.NUMERIC
    Me.txt_house_phone_middle_6.Location = New System.Drawing.Point(646, 420)
    Me.txt_house_phone_middle_6.MaxLength = 4
    Me.txt_house_phone_middle_6.Name = "txt_house_phone_middle_6"
    Me.txt_house_phone_middle_6.Size = New System.Drawing.Size(41, 19)
    Me.txt_house_phone_middle_6.TabIndex = 236
    Me.txt_house_phone_middle_6.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
    '
    'txt_house_phone_top_6
    '
    Me.txt_house_phone_top_6.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
    Me.txt_house_phone_top_6.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
    Me.txt_house_phone_top_6.ImeMode = System.Windows.Forms.ImeMode.Disable
    Me.txt_house_phone_top_6.LmitType = LimitTextBox.num_LmitType.NUMERIC
    Me.txt_house_phone_top_6.Location = New System.Drawing.Point(590, 420)
    Me.txt_house_phone_top_6.MaxLength = 5
    Me.txt_house_phone_top_6.Name = "txt_house_phone_top_6"
    Me.txt_house_phone_top_6.Size = New System.Drawing.Size(41, 19)
    Me.txt_house_phone_top_6.TabIndex = 235
    Me.txt_house_phone_top_6.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
    '
    'cmb_house_build_years_6
    '
    Me.cmb_house_build_years_6.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
    Me.cmb_house_build_years_6.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
    Me.cmb_house_build_years_6.Items.AddRange(New Object() {"1900", "1901", "1902", "1903", "1904", "1905", "1906", "1907", "1908", "1909", "1910", "1911", "1912", "1913", "1914", "1915", "1916", "1917", "1918", "1919", "1920", "1921", "1922", "1923", "1924", "1925", "1926", "1927", "1928", "1929", "1930", "1931", "1932", "1933", "1934", "1935", "1936", "1937", "1938", "1939", "1940", "1941", "1942", "1943", "1944", "1945", "1946", "1947", "1948", "1949", "1950", "1951", "1952", "1953", "1954", "1955", "1956", "1957", "1958", "1959", "1960", "1961", "1962", "1963", "1964", "1965", "1966", "1967", "1968", "1969", "1970", "1971", "1972", "1973", "1974", "1975", "1976", "1977", "1978", "1979", "1980", "1981", "1982", "1983", "1984", "1985", "1986", "1987", "1988", "1989", "1990", "1991", "1992", "1993", "1994", "1995", "1996", "1997", "1998", "1999", "2000", "2001", "2002", "2003", "2004", "2005", "2006", "2007"})
    Me.cmb_house_build_years_6.Location = New System.Drawing.Point(589, 570)
    Me.cmb_house_build_years_6.Name = "cmb_house_build_years_6"
    Me.cmb_house_build_years_6.Size = New System.Drawing.Size(177, 20)
    Me.cmb_house_build_years_6.TabIndex = 245
    '
    'cmb_house_building_unit_6
    '
    Me.cmb_house_building_unit_6.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
    Me.cmb_house_building_unit_6.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
    Me.cmb_house_building_unit_6.Items.AddRange(New Object() {"㎡", "坪"})
    Me.cmb_house_building_unit_6.Location = New System.Drawing.Point(675, 592)
    Me.cmb_house_building_unit_6.Name = "cmb_house_building_unit_6"
    Me.cmb_house_building_unit_6.Size = New System.Drawing.Size(91, 20)
    Me.cmb_house_building_unit_6.TabIndex = 250
    '
    'cmb_house_land_unit_6
    '
    Me.cmb_house_land_unit_6.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
    Me.cmb_house_land_unit_6.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
    Me.cmb_house_land_unit_6.Items.AddRange(New Object() {"㎡", "坪"})
    Me.cmb_house_land_unit_6.Location = New System.Drawing.Point(675, 612)
    Me.cmb_house_land_unit_6.Name = "cmb_house_land_unit_6"
    Me.cmb_house_land_unit_6.Size = New System.Drawing.Size(91, 20)
    Me.cmb_house_land_unit_6.TabIndex = 248
    '
    'lbl_house_fax_top_hihun2_6
    '
    Me.lbl_house_fax_top_hihun2_6.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
    Me.lbl_house_fax_top_hihun2_6.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
    Me.lbl_house_fax_top_hihun2_6.Location = New System.Drawing.Point(687, 441)
    Me.lbl_house_fax_top_hihun2_6.Name = "lbl_house_fax_top_hihun2_6"
    Me.lbl_house_fax_top_hihun2_6.RightToLeft = System.Windows.Forms.RightToLeft.No
    Me.lbl_house_fax_top_hihun2_6.Size = New System.Drawing.Size(15, 19)
    Me.lbl_house_fax_top_hihun2_6.TabIndex = 256
    Me.lbl_house_fax_top_hihun2_6.Text = "-"
    Me.lbl_house_fax_top_hihun2_6.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
    '
    'cmb_house_layout_6
    '
    Me.cmb_house_layout_6.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
    Me.cmb_house_layout_6.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
    Me.cmb_house_layout_6.Location = New System.Drawing.Point(590, 506)
    Me.cmb_house_layout_6.Name = "cmb_house_layout_6"
    Me.cmb_house_layout_6.Size = New System.Drawing.Size(177, 20)
    Me.cmb_house_layout_6.TabIndex = 246
    '
    'cmb_house_building_structure_6
    '
    Me.cmb_house_building_structure_6.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
    Me.cmb_house_building_structure_6.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
    Me.cmb_house_building_structure_6.Location = New System.Drawing.Point(589, 484)
    Me.cmb_house_building_structure_6.Name = "cmb_house_building_structure_6"
    Me.cmb_house_building_structure_6.Size = New System.Drawing.Size(177, 20)
    Me.cmb_house_building_structure_6.TabIndex = 244
    '
    'cmb_house_maker_6
    '
    Me.cmb_house_maker_6.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
    Me.cmb_house_maker_6.ImeMode = System.Windows.Forms.ImeMode.Hiragana
    Me.cmb_house_maker_6.Location = New System.Drawing.Point(590, 548)
    Me.cmb_house_maker_6.Name = "cmb_house_maker_6"
    Me.cmb_house_maker_6.Size = New System.Drawing.Size(177, 20)
    Me.cmb_house_maker_6.TabIndex = 243
    '
    'lbl_house_fax_top_hihun1_6
    '
    Me.lbl_house_fax_top_hihun1_6.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
    Me.lbl_house_fax_top_hihun1_6.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
    Me.lbl_house_fax_top_hihun1_6.Location = New System.Drawing.Point(631, 441)
    Me.lbl_house_fax_top_hihun1_6.Name = "lbl_house_fax_top_hihun1_6"
    Me.lbl_house_fax_top_hihun1_6.RightToLeft = System.Windows.Forms.RightToLeft.No
    Me.lbl_house_fax_top_hihun1_6.Size = New System.Drawing.Size(15, 19)
    Me.lbl_house_fax_top_hihun1_6.TabIndex = 255
    Me.lbl_house_fax_top_hihun1_6.Text = "-"
    Me.lbl_house_fax_top_hihun1_6.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
    '
    'cmb_house_building_type_6
    '
    Me.cmb_house_building_type_6.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
    Me.cmb_house_building_type_6.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
    Me.cmb_house_building_type_6.Location = New System.Drawing.Point(589, 462)
    Me.cmb_house_building_type_6.Name = "cmb_house_building_type_6"
    Me.cmb_house_building_type_6.Size = New System.Drawing.Size(177, 20)
    Me.cmb_house_building_type_6.TabIndex = 242
    '
    'lbl_house_phone_hihun2_6
    '
    Me.lbl_house_phone_hihun2_6.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
    Me.lbl_house_phone_hihun2_6.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
    Me.lbl_house_phone_hihun2_6.Location = New System.Drawing.Point(687, 420)
    Me.lbl_house_phone_hihun2_6.Name = "lbl_house_phone_hihun2_6"
    Me.lbl_house_phone_hihun2_6.RightToLeft = System.Windows.Forms.RightToLeft.No
    Me.lbl_house_phone_hihun2_6.Size = New System.Drawing.Size(15, 19)
    Me.lbl_house_phone_hihun2_6.TabIndex = 254
    Me.lbl_house_phone_hihun2_6.Text = "-"
    Me.lbl_house_phone_hihun2_6.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
    '
    'cmb_house_Possession_6
    '
    Me.cmb_house_Possession_6.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
    Me.cmb_house_Possession_6.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
    Me.cmb_house_Possession_6.Location = New System.Drawing.Point(590, 527)
    Me.cmb_house_Possession_6.Name = "cmb_house_Possession_6"
    Me.cmb_house_Possession_6.Size = New System.Drawing.Size(177, 20)
    Me.cmb_house_Possession_6.TabIndex = 241
    '
    'lbl_house_phone_hihun1_6
    '
    Me.lbl_house_phone_hihun1_6.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
    Me.lbl_house_phone_hihun1_6.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
    Me.lbl_house_phone_hihun1_6.Location = New System.Drawing.Point(631, 420)
    Me.lbl_house_phone_hihun1_6.Name = "lbl_house_phone_hihun1_6"
    Me.lbl_house_phone_hihun1_6.RightToLeft = System.Windows.Forms.RightToLeft.No
    Me.lbl_house_phone_hihun1_6.Size = New System.Drawing.Size(15, 19)
    Me.lbl_house_phone_hihun1_6.TabIndex = 253
    Me.lbl_house_phone_hihun1_6.Text = "-"
    Me.lbl_house_phone_hihun1_6.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
    '
    'lbl_house_zip_hihun_6
    '
    Me.lbl_house_zip_hihun_6.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
    Me.lbl_house_zip_hihun_6.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
    Me.lbl_house_zip_hihun_6.Location = New System.Drawing.Point(638, 357)
    Me.lbl_house_zip_hihun_6.Name = "lbl_house_zip_hihun_6"
    Me.lbl_house_zip_hihun_6.RightToLeft = System.Windows.Forms.RightToLeft.No
    Me.lbl_house_zip_hihun_6.Size = New System.Drawing.Size(18, 19)
    Me.lbl_house_zip_hihun_6.TabIndex = 252
    Me.lbl_house_zip_hihun_6.Text = "-"
    Me.lbl_house_zip_hihun_6.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
    '
    'txt_house_address2_6
    '
    Me.txt_house_address2_6.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
    Me.txt_house_address2_6.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
    Me.txt_house_address2_6.ImeMode = System.Windows.Forms.ImeMode.Hiragana
    Me.txt_house_address2_6.Location = New System.Drawing.Point(589, 399)
    Me.txt_house_address2_6.MaxLength = 150
    Me.txt_house_address2_6.Name = "txt_house_address2_6"
    Me.txt_house_address2_6.Size = New System.Drawing.Size(177, 19)
    Me.txt_house_address2_6.TabIndex = 234
    '
    'txt_house_address1_6
    '
    Me.txt_house_address1_6.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
    Me.txt_house_address1_6.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
    Me.txt_house_address1_6.ImeMode = System.Windows.Forms.ImeMode.Hiragana
    Me.txt_house_address1_6.Location = New System.Drawing.Point(590, 378)
    Me.txt_house_address1_6.MaxLength = 300
    Me.txt_house_address1_6.Name = "txt_house_address1_6"
    Me.txt_house_address1_6.Size = New System.Drawing.Size(177, 19)
    Me.txt_house_address1_6.TabIndex = 233
    '
    'txt_house_name_6
    '
    Me.txt_house_name_6.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
    Me.txt_house_name_6.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
    Me.txt_house_name_6.ImeMode = System.Windows.Forms.ImeMode.Hiragana
    Me.txt_house_name_6.Location = New System.Drawing.Point(590, 336)
    Me.txt_house_name_6.MaxLength = 50
    Me.txt_house_name_6.Name = "txt_house_name_6"
    Me.txt_house_name_6.Size = New System.Drawing.Size(177, 19)
    Me.txt_house_name_6.TabIndex = 230
    '
    'txt_house_zip_bottom_5
    '
    Me.txt_house_zip_bottom_5.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
    Me.txt_house_zip_bottom_5.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
    Me.txt_house_zip_bottom_5.ImeMode = System.Windows.Forms.ImeMode.Disable
    Me.txt_house_zip_bottom_5.LmitType = LimitTextBox.num_LmitType.NUMERIC
    Me.txt_house_zip_bottom_5.Location = New System.Drawing.Point(657, 37)
    Me.txt_house_zip_bottom_5.MaxLength = 4
    Me.txt_house_zip_bottom_5.Name = "txt_house_zip_bottom_5"
    Me.txt_house_zip_bottom_5.Size = New System.Drawing.Size(48, 19)
    Me.txt_house_zip_bottom_5.TabIndex = 205
    Me.txt_house_zip_bottom_5.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
    '
    'txt_house_zip_top_5
    '
    Me.txt_house_zip_top_5.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
    Me.txt_house_zip_top_5.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
    Me.txt_house_zip_top_5.ImeMode = System.Windows.Forms.ImeMode.Disable
    Me.txt_house_zip_top_5.LmitType = LimitTextBox.num_LmitType.NUMERIC
    Me.txt_house_zip_top_5.Location = New System.Drawing.Point(591, 37)
    Me.txt_house_zip_top_5.MaxLength = 3
    Me.txt_house_zip_top_5.Name = "txt_house_zip_top_5"
    Me.txt_house_zip_top_5.Size = New System.Drawing.Size(48, 19)
    Me.txt_house_zip_top_5.TabIndex = 204
    Me.txt_house_zip_top_5.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
    '
    'txt_house_building_area_5
    '
    Me.txt_house_building_area_5.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
    Me.txt_house_building_area_5.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
    Me.txt_house_building_area_5.ImeMode = System.Windows.Forms.ImeMode.Disable
    Me.txt_house_building_area_5.LmitType = LimitTextBox.num_LmitType.DECIMAL_NUM
    Me.txt_house_building_area_5.Location = New System.Drawing.Point(590, 268)
    Me.txt_house_building_area_5.MaxLength = 5
    Me.txt_house_building_area_5.Name = "txt_house_building_area_5"
    Me.txt_house_building_area_5.Size = New System.Drawing.Size(87, 19)
    Me.txt_house_building_area_5.TabIndex = 222
    Me.txt_house_building_area_5.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
    '
    'txt_house_land_area_5
    '
    Me.txt_house_land_area_5.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
    Me.txt_house_land_area_5.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
    Me.txt_house_land_area_5.ImeMode = System.Windows.Forms.ImeMode.Disable
    Me.txt_house_land_area_5.LmitType = LimitTextBox.num_LmitType.DECIMAL_NUM
    Me.txt_house_land_area_5.Location = New System.Drawing.Point(590, 289)
    Me.txt_house_land_area_5.MaxLength = 5
    Me.txt_house_land_area_5.Name = "txt_house_land_area_5"
    Me.txt_house_land_area_5.Size = New System.Drawing.Size(87, 19)
    Me.txt_house_land_area_5.TabIndex = 220
    Me.txt_house_land_area_5.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
    '
    'txt_house_parking_5
    '
    Me.txt_house_parking_5.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
    Me.txt_house_parking_5.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
    Me.txt_house_parking_5.ImeMode = System.Windows.Forms.ImeMode.Disable
    Me.txt_house_parking_5.LmitType = LimitTextBox.num_LmitType.NUMERIC
    Me.txt_house_parking_5.Location = New System.Drawing.Point(590, 310)
    Me.txt_house_parking_5.MaxLength = 2
    Me.txt_house_parking_5.Name = "txt_house_parking_5"
    Me.txt_house_parking_5.Size = New System.Drawing.Size(47, 19)
    Me.txt_house_parking_5.TabIndex = 224
    Me.txt_house_parking_5.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
    '
    'txt_house_fax_bottom_5
    '
    Me.txt_house_fax_bottom_5.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
    Me.txt_house_fax_bottom_5.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
    Me.txt_house_fax_bottom_5.ImeMode = System.Windows.Forms.ImeMode.Disable
    Me.txt_house_fax_bottom_5.LmitType = LimitTextBox.num_LmitType.NUMERIC
    Me.txt_house_fax_bottom_5.Location = New System.Drawing.Point(702, 119)
    Me.txt_house_fax_bottom_5.MaxLength = 4
    Me.txt_house_fax_bottom_5.Name = "txt_house_fax_bottom_5"
    Me.txt_house_fax_bottom_5.Size = New System.Drawing.Size(41, 19)
    Me.txt_house_fax_bottom_5.TabIndex = 213
    Me.txt_house_fax_bottom_5.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
    '
    'txt_house_fax_middle_5
    '
    Me.txt_house_fax_middle_5.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
    Me.txt_house_fax_middle_5.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
    Me.txt_house_fax_middle_5.ImeMode = System.Windows.Forms.ImeMode.Disable
    Me.txt_house_fax_middle_5.LmitType = LimitTextBox.num_LmitType.NUMERIC
    Me.txt_house_fax_middle_5.Location = New System.Drawing.Point(646, 119)
    Me.txt_house_fax_middle_5.MaxLength = 4
    Me.txt_house_fax_middle_5.Name = "txt_house_fax_middle_5"
    Me.txt_house_fax_middle_5.Size = New System.Drawing.Size(41, 19)
    Me.txt_house_fax_middle_5.TabIndex = 212
    Me.txt_house_fax_middle_5.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
    '
    'txt_house_fax_top_5
    '
    Me.txt_house_fax_top_5.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
    Me.txt_house_fax_top_5.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
    Me.txt_house_fax_top_5.ImeMode = System.Windows.Forms.ImeMode.Disable
    Me.txt_house_fax_top_5.LmitType = LimitTextBox.num_LmitType.NUMERIC
    Me.txt_house_fax_top_5.Location = New System.Drawing.Point(590, 119)
    Me.txt_house_fax_top_5.MaxLength = 5
    Me.txt_house_fax_top_5.Name = "txt_house_fax_top_5"
    Me.txt_house_fax_top_5.Size = New System.Drawing.Size(41, 19)
    Me.txt_house_fax_top_5.TabIndex = 211
    Me.txt_house_fax_top_5.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
    '
    'txt_house_phone_bottom_5
    '
    Me.txt_house_phone_bottom_5.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
    Me.txt_house_phone_bottom_5.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
    Me.txt_house_phone_bottom_5.ImeMode = System.Windows.Forms.ImeMode.Disable
    Me.txt_house_phone_bottom_5.LmitType = LimitTextBox.num_LmitType.NUMERIC
    Me.txt_house_phone_bottom_5.Location = New System.Drawing.Point(703, 99)
    Me.txt_house_phone_bottom_5.MaxLength = 4
    Me.txt_house_phone_bottom_5.Name = "txt_house_phone_bottom_5"
    Me.txt_house_phone_bottom_5.Size = New System.Drawing.Size(41, 19)
    Me.txt_house_phone_bottom_5.TabIndex = 210
    Me.txt_house_phone_bottom_5.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
    '
    'txt_house_phone_middle_5
    '
    Me.txt_house_phone_middle_5.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
    Me.txt_house_phone_middle_5.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
    Me.txt_house_phone_middle_5.ImeMode = System.Windows.Forms.ImeMode.Disable
    Me.txt_house_phone_middle_5.LmitType = LimitTextBox.num_LmitType.NUMERIC
    Me.txt_house_phone_middle_5.Location = New System.Drawing.Point(647, 99)
    Me.txt_house_phone_middle_5.MaxLength = 4
    Me.txt_house_phone_middle_5.Name = "txt_house_phone_middle_5"
    Me.txt_house_phone_middle_5.Size = New System.Drawing.Size(41, 19)
    Me.txt_house_phone_middle_5.TabIndex = 209
    Me.txt_house_phone_middle_5.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
    '
    'txt_house_phone_top_5
    '
    Me.txt_house_phone_top_5.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
    Me.txt_house_phone_top_5.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
    Me.txt_house_phone_top_5.ImeMode = System.Windows.Forms.ImeMode.Disable
    Me.txt_house_phone_top_5.LmitType = LimitTextBox.num_LmitType.NUMERIC
    Me.txt_house_phone_top_5.Location = New System.Drawing.Point(591, 99)
    Me.txt_house_phone_top_5.MaxLength = 5
    Me.txt_house_phone_top_5.Name = "txt_house_phone_top_5"
    Me.txt_house_phone_top_5.Size = New System.Drawing.Size(41, 19)
    Me.txt_house_phone_top_5.TabIndex = 208
    Me.txt_house_phone_top_5.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
    '
    'cmb_house_build_years_5
    '
    Me.cmb_house_build_years_5.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
    Me.cmb_house_build_years_5.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
    Me.cmb_house_build_years_5.Items.AddRange(New Object() {"1900", "1901", "1902", "1903", "1904", "1905", "1906", "1907", "1908", "1909", "1910", "1911", "1912", "1913", "1914", "1915", "1916", "1917", "1918", "1919", "1920", "1921", "1922", "1923", "1924", "1925", "1926", "1927", "1928", "1929", "1930", "1931", "1932", "1933", "1934", "1935", "1936", "1937", "1938", "1939", "1940", "1941", "1942", "1943", "1944", "1945", "1946", "1947", "1948", "1949", "1950", "1951", "1952", "1953", "1954", "1955", "1956", "1957", "1958", "1959", "1960", "1961", "1962", "1963", "1964", "1965", "1966", "1967", "1968", "1969", "1970", "1971", "1972", "1973", "1974", "1975", "1976", "1977", "1978", "1979", "1980", "1981", "1982", "1983", "1984", "1985", "1986", "1987", "1988", "1989", "1990", "1991", "1992", "1993", "1994", "1995", "1996", "1997", "1998", "1999", "2000", "2001", "2002", "2003", "2004", "2005", "2006", "2007"})
    Me.cmb_house_build_years_5.Location = New System.Drawing.Point(590, 246)
    Me.cmb_house_build_years_5.Name = "cmb_house_build_years_5"
    Me.cmb_house_build_years_5.Size = New System.Drawing.Size(177, 20)
    Me.cmb_house_build_years_5.TabIndex = 218
    '
    'cmb_house_building_unit_5
    '
    Me.cmb_house_building_unit_5.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
    Me.cmb_house_building_unit_5.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
    Me.cmb_house_building_unit_5.Items.AddRange(New Object() {"㎡", "坪"})
    Me.cmb_house_building_unit_5.Location = New System.Drawing.Point(676, 267)
    Me.cmb_house_building_unit_5.Name = "cmb_house_building_unit_5"
    Me.cmb_house_building_unit_5.Size = New System.Drawing.Size(91, 20)
    Me.cmb_house_building_unit_5.TabIndex = 223
    '
    'cmb_house_land_unit_5
    '
    Me.cmb_house_land_unit_5.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
    Me.cmb_house_land_unit_5.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
    Me.cmb_house_land_unit_5.Items.AddRange(New Object() {"㎡", "坪"})
    Me.cmb_house_land_unit_5.Location = New System.Drawing.Point(676, 288)
    Me.cmb_house_land_unit_5.Name = "cmb_house_land_unit_5"
    Me.cmb_house_land_unit_5.Size = New System.Drawing.Size(91, 20)
    Me.cmb_house_land_unit_5.TabIndex = 221
    '
    'lbl_house_fax_top_hihun2_5
    '
    Me.lbl_house_fax_top_hihun2_5.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
    Me.lbl_house_fax_top_hihun2_5.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
    Me.lbl_house_fax_top_hihun2_5.Location = New System.Drawing.Point(687, 119)
    Me.lbl_house_fax_top_hihun2_5.Name = "lbl_house_fax_top_hihun2_5"
    Me.lbl_house_fax_top_hihun2_5.RightToLeft = System.Windows.Forms.RightToLeft.No
    Me.lbl_house_fax_top_hihun2_5.Size = New System.Drawing.Size(15, 19)
    Me.lbl_house_fax_top_hihun2_5.TabIndex = 229
    Me.lbl_house_fax_top_hihun2_5.Text = "-"
    Me.lbl_house_fax_top_hihun2_5.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
    '
    'cmb_house_layout_5
    '
    Me.cmb_house_layout_5.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
    Me.cmb_house_layout_5.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
    Me.cmb_house_layout_5.Location = New System.Drawing.Point(591, 183)
    Me.cmb_house_layout_5.Name = "cmb_house_layout_5"
    Me.cmb_house_layout_5.Size = New System.Drawing.Size(177, 20)
    Me.cmb_house_layout_5.TabIndex = 219
    '
    'cmb_house_building_structure_5
    '
    Me.cmb_house_building_structure_5.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
    Me.cmb_house_building_structure_5.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
    Me.cmb_house_building_structure_5.Location = New System.Drawing.Point(590, 161)
    Me.cmb_house_building_structure_5.Name = "cmb_house_building_structure_5"
    Me.cmb_house_building_structure_5.Size = New System.Drawing.Size(177, 20)
    Me.cmb_house_building_structure_5.TabIndex = 217
    '
    'cmb_house_maker_5
    '
    Me.cmb_house_maker_5.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
    Me.cmb_house_maker_5.ImeMode = System.Windows.Forms.ImeMode.Hiragana
    Me.cmb_house_maker_5.Location = New System.Drawing.Point(591, 225)
    Me.cmb_house_maker_5.Name = "cmb_house_maker_5"
    Me.cmb_house_maker_5.Size = New System.Drawing.Size(177, 20)
    Me.cmb_house_maker_5.TabIndex = 216
    '
    'lbl_house_fax_top_hihun1_5
    '
    Me.lbl_house_fax_top_hihun1_5.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
    Me.lbl_house_fax_top_hihun1_5.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
    Me.lbl_house_fax_top_hihun1_5.Location = New System.Drawing.Point(631, 119)
    Me.lbl_house_fax_top_hihun1_5.Name = "lbl_house_fax_top_hihun1_5"
    Me.lbl_house_fax_top_hihun1_5.RightToLeft = System.Windows.Forms.RightToLeft.No
    Me.lbl_house_fax_top_hihun1_5.Size = New System.Drawing.Size(15, 19)
    Me.lbl_house_fax_top_hihun1_5.TabIndex = 228
    Me.lbl_house_fax_top_hihun1_5.Text = "-"
    Me.lbl_house_fax_top_hihun1_5.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
    '
    'cmb_house_building_type_5
    '
    Me.cmb_house_building_type_5.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
    Me.cmb_house_building_type_5.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
    Me.cmb_house_building_type_5.Location = New System.Drawing.Point(590, 139)
    Me.cmb_house_building_type_5.Name = "cmb_house_building_type_5"
    Me.cmb_house_building_type_5.Size = New System.Drawing.Size(177, 20)
    Me.cmb_house_building_type_5.TabIndex = 215
    '
    'lbl_house_phone_hihun2_5
    '
    Me.lbl_house_phone_hihun2_5.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
    Me.lbl_house_phone_hihun2_5.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
    Me.lbl_house_phone_hihun2_5.Location = New System.Drawing.Point(688, 99)
    Me.lbl_house_phone_hihun2_5.Name = "lbl_house_phone_hihun2_5"
    Me.lbl_house_phone_hihun2_5.RightToLeft = System.Windows.Forms.RightToLeft.No
    Me.lbl_house_phone_hihun2_5.Size = New System.Drawing.Size(15, 19)
    Me.lbl_house_phone_hihun2_5.TabIndex = 227
    Me.lbl_house_phone_hihun2_5.Text = "-"
    Me.lbl_house_phone_hihun2_5.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
    '
    'cmb_house_Possession_5
    '
    Me.cmb_house_Possession_5.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
    Me.cmb_house_Possession_5.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
    Me.cmb_house_Possession_5.Location = New System.Drawing.Point(591, 204)
    Me.cmb_house_Possession_5.Name = "cmb_house_Possession_5"
    Me.cmb_house_Possession_5.Size = New System.Drawing.Size(177, 20)
    Me.cmb_house_Possession_5.TabIndex = 214
    '
    'lbl_house_phone_hihun1_5
    '
    Me.lbl_house_phone_hihun1_5.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
    Me.lbl_house_phone_hihun1_5.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
    Me.lbl_house_phone_hihun1_5.Location = New System.Drawing.Point(632, 99)
    Me.lbl_house_phone_hihun1_5.Name = "lbl_house_phone_hihun1_5"
    Me.lbl_house_phone_hihun1_5.RightToLeft = System.Windows.Forms.RightToLeft.No
    Me.lbl_house_phone_hihun1_5.Size = New System.Drawing.Size(15, 19)
    Me.lbl_house_phone_hihun1_5.TabIndex = 226
    Me.lbl_house_phone_hihun1_5.Text = "-"
    Me.lbl_house_phone_hihun1_5.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
    '
    'lbl_house_zip_hihun_5
    '
    Me.lbl_house_zip_hihun_5.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
    Me.lbl_house_zip_hihun_5.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
    Me.lbl_house_zip_hihun_5.Location = New System.Drawing.Point(639, 37)
    Me.lbl_house_zip_hihun_5.Name = "lbl_house_zip_hihun_5"
    Me.lbl_house_zip_hihun_5.RightToLeft = System.Windows.Forms.RightToLeft.No
    Me.lbl_house_zip_hihun_5.Size = New System.Drawing.Size(18, 19)
    Me.lbl_house_zip_hihun_5.TabIndex = 225
    Me.lbl_house_zip_hihun_5.Text = "-"
    Me.lbl_house_zip_hihun_5.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
    '
    'txt_house_address2_5
    '
    Me.txt_house_address2_5.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
    Me.txt_house_address2_5.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
    Me.txt_house_address2_5.ImeMode = System.Windows.Forms.ImeMode.Hiragana
    Me.txt_house_address2_5.Location = New System.Drawing.Point(590, 79)
    Me.txt_house_address2_5.MaxLength = 150
    Me.txt_house_address2_5.Name = "txt_house_address2_5"
    Me.txt_house_address2_5.Size = New System.Drawing.Size(177, 19)
    Me.txt_house_address2_5.TabIndex = 207
    '
    'txt_house_address1_5
    '
    Me.txt_house_address1_5.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
    Me.txt_house_address1_5.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
    Me.txt_house_address1_5.ImeMode = System.Windows.Forms.ImeMode.Hiragana
    Me.txt_house_address1_5.Location = New System.Drawing.Point(591, 58)
    Me.txt_house_address1_5.MaxLength = 300
    Me.txt_house_address1_5.Name = "txt_house_address1_5"
    Me.txt_house_address1_5.Size = New System.Drawing.Size(177, 19)
    Me.txt_house_address1_5.TabIndex = 206
    '
    'txt_house_name_5
    '
    Me.txt_house_name_5.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
    Me.txt_house_name_5.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
    Me.txt_house_name_5.ImeMode = System.Windows.Forms.ImeMode.Hiragana
    Me.txt_house_name_5.Location = New System.Drawing.Point(591, 16)
    Me.txt_house_name_5.MaxLength = 50
    Me.txt_house_name_5.Name = "txt_house_name_5"
    Me.txt_house_name_5.Size = New System.Drawing.Size(177, 19)
    Me.txt_house_name_5.TabIndex = 203
    '
    'txt_house_zip_bottom_4
    '
    Me.txt_house_zip_bottom_4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
    Me.txt_house_zip_bottom_4.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
    Me.txt_house_zip_bottom_4.ImeMode = System.Windows.Forms.ImeMode.Disable
    Me.txt_house_zip_bottom_4.LmitType = LimitTextBox.num_LmitType.NUMERIC
    Me.txt_house_zip_bottom_4.Location = New System.Drawing.Point(462, 358)
    Me.txt_house_zip_bottom_4.MaxLength = 4
    Me.txt_house_zip_bottom_4.Name = "txt_house_zip_bottom_4"
    Me.txt_house_zip_bottom_4.Size = New System.Drawing.Size(48, 19)
    Me.txt_house_zip_bottom_4.TabIndex = 178
    Me.txt_house_zip_bottom_4.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
    '
    'txt_house_zip_top_4
    '
    Me.txt_house_zip_top_4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
    Me.txt_house_zip_top_4.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
    Me.txt_house_zip_top_4.ImeMode = System.Windows.Forms.ImeMode.Disable
    Me.txt_house_zip_top_4.LmitType = LimitTextBox.num_LmitType.NUMERIC
    Me.txt_house_zip_top_4.Location = New System.Drawing.Point(396, 358)
    Me.txt_house_zip_top_4.MaxLength = 3
    Me.txt_house_zip_top_4.Name = "txt_house_zip_top_4"
    Me.txt_house_zip_top_4.Size = New System.Drawing.Size(48, 19)
    Me.txt_house_zip_top_4.TabIndex = 177
    Me.txt_house_zip_top_4.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
    '
    'txt_house_building_area_4
    '
    Me.txt_house_building_area_4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
    Me.txt_house_building_area_4.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
    Me.txt_house_building_area_4.ImeMode = System.Windows.Forms.ImeMode.Disable
    Me.txt_house_building_area_4.LmitType = LimitTextBox.num_LmitType.DECIMAL_NUM
    Me.txt_house_building_area_4.Location = New System.Drawing.Point(396, 584)
    Me.txt_house_building_area_4.MaxLength = 5
    Me.txt_house_building_area_4.Name = "txt_house_building_area_4"
    Me.txt_house_building_area_4.Size = New System.Drawing.Size(85, 19)
    Me.txt_house_building_area_4.TabIndex = 195
    Me.txt_house_building_area_4.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
    '
    'txt_house_land_area_4
    '
    Me.txt_house_land_area_4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
    Me.txt_house_land_area_4.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
    Me.txt_house_land_area_4.ImeMode = System.Windows.Forms.ImeMode.Disable
    Me.txt_house_land_area_4.LmitType = LimitTextBox.num_LmitType.DECIMAL_NUM
    Me.txt_house_land_area_4.Location = New System.Drawing.Point(395, 605)
    Me.txt_house_land_area_4.MaxLength = 5
    Me.txt_house_land_area_4.Name = "txt_house_land_area_4"
    Me.txt_house_land_area_4.Size = New System.Drawing.Size(85, 19)
    Me.txt_house_land_area_4.TabIndex = 193
    Me.txt_house_land_area_4.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
    '
    'txt_house_parking_4
    '
    Me.txt_house_parking_4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
    Me.txt_house_parking_4.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
    Me.txt_house_parking_4.ImeMode = System.Windows.Forms.ImeMode.Disable
    Me.txt_house_parking_4.LmitType = LimitTextBox.num_LmitType.NUMERIC
    Me.txt_house_parking_4.Location = New System.Drawing.Point(394, 626)
    Me.txt_house_parking_4.MaxLength = 2
    Me.txt_house_parking_4.Name = "txt_house_parking_4"
    Me.txt_house_parking_4.Size = New System.Drawing.Size(47, 19)
    Me.txt_house_parking_4.TabIndex = 197
    Me.txt_house_parking_4.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
    '
    'txt_house_fax_bottom_4
    '
    Me.txt_house_fax_bottom_4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
  End Sub

End Class
