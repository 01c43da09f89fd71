Partial Class frm_house_info
    Inherits System.Windows.Forms.Form

    'メモ: 以下のプロシージャは Windows フォーム デザイナーで必要です。
    'Windows フォーム デザイナーを使用して変更できます。  
    'コード エディターを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle6 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle7 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle8 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle9 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle10 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle11 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle12 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle13 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle14 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle15 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle16 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle17 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle18 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle19 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle20 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle21 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle22 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle23 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle24 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle25 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle26 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle27 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle28 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle29 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle30 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle31 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Me.btn_back = New System.Windows.Forms.Button
        Me.grp_house = New System.Windows.Forms.GroupBox
        Me.pnl_house = New System.Windows.Forms.Panel
        Me.Label18 = New System.Windows.Forms.Label
        Me.Label10 = New System.Windows.Forms.Label
        Me.btn_copy = New System.Windows.Forms.Button
        Me.cmb_build_years = New System.Windows.Forms.ComboBox
        Me.cmb_building_unit = New System.Windows.Forms.ComboBox
        Me.cmb_land_unit = New System.Windows.Forms.ComboBox
        Me.btn_search_zip = New System.Windows.Forms.Button
        Me.txt_house_memo = New System.Windows.Forms.TextBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label29 = New System.Windows.Forms.Label
        Me.Label22 = New System.Windows.Forms.Label
        Me.cmb_layout = New System.Windows.Forms.ComboBox
        Me.cmb_building_structure = New System.Windows.Forms.ComboBox
        Me.cmb_maker = New System.Windows.Forms.ComboBox
        Me.Label28 = New System.Windows.Forms.Label
        Me.Label21 = New System.Windows.Forms.Label
        Me.Label27 = New System.Windows.Forms.Label
        Me.cmb_building_type = New System.Windows.Forms.ComboBox
        Me.Label17 = New System.Windows.Forms.Label
        Me.Label20 = New System.Windows.Forms.Label
        Me.cmb_Possession = New System.Windows.Forms.ComboBox
        Me.Label16 = New System.Windows.Forms.Label
        Me.Label19 = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.Label15 = New System.Windows.Forms.Label
        Me.Label14 = New System.Windows.Forms.Label
        Me.txt_address2 = New System.Windows.Forms.TextBox
        Me.txt_address = New System.Windows.Forms.TextBox
        Me.txt_object_name = New System.Windows.Forms.TextBox
        Me.Label9 = New System.Windows.Forms.Label
        Me.Label13 = New System.Windows.Forms.Label
        Me.Label12 = New System.Windows.Forms.Label
        Me.Label8 = New System.Windows.Forms.Label
        Me.Label7 = New System.Windows.Forms.Label
        Me.Label6 = New System.Windows.Forms.Label
        Me.Label5 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.btn_regist_cancel = New System.Windows.Forms.Button
        Me.btn_house_regist = New System.Windows.Forms.Button
        Me.btn_house_cancel = New System.Windows.Forms.Button
        Me.btn_house_modify = New System.Windows.Forms.Button
        Me.btn_house_edit = New System.Windows.Forms.Button
        Me.tab_house = New System.Windows.Forms.TabControl
        Me.tab_history = New System.Windows.Forms.TabPage
        Me.Label11 = New System.Windows.Forms.Label
        Me.btn_construction_new = New System.Windows.Forms.Button
        Me.dg_history = New System.Windows.Forms.DataGridView
        Me.Label2 = New System.Windows.Forms.Label
        Me.tab_appliance = New System.Windows.Forms.TabPage
        Me.dg_appliance = New System.Windows.Forms.DataGridView
        Me.col_appliance_edit = New System.Windows.Forms.DataGridViewButtonColumn
        Me.col_appliance_del = New System.Windows.Forms.DataGridViewButtonColumn
        Me.Column3 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Column4 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.col_appliance_name = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Column6 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Column7 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.col_appliance_sequence_num = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.col_appliance_business_cd = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.btn_appliance_new = New System.Windows.Forms.Button
        Me.Label30 = New System.Windows.Forms.Label
        Me.tab_trader = New System.Windows.Forms.TabPage
        Me.dg_trader = New System.Windows.Forms.DataGridView
        Me.col_trader_edit = New System.Windows.Forms.DataGridViewButtonColumn
        Me.col_trader_del = New System.Windows.Forms.DataGridViewButtonColumn
        Me.col_trader_construction_name = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.col_trader_gyousyu = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.col_trader_subcontractor_name = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.col_trader_phone = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.col_trader_sequence_num = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.col_trader_business_cd = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.btn_cooperation_new = New System.Windows.Forms.Button
        Me.Label39 = New System.Windows.Forms.Label
        Me.tab_diagnosis = New System.Windows.Forms.TabPage
        Me.dg_diagnosis = New System.Windows.Forms.DataGridView
        Me.col_diagnosis_edit = New System.Windows.Forms.DataGridViewButtonColumn
        Me.col_diagnosis_del = New System.Windows.Forms.DataGridViewButtonColumn
        Me.Column11 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Column12 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Column13 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.col_diagnosis_sequence_num = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.btn_diagnosis_new = New System.Windows.Forms.Button
        Me.Label48 = New System.Windows.Forms.Label
        Me.lbl_name = New System.Windows.Forms.Label
        Me.pic_rogo = New System.Windows.Forms.PictureBox
        Me.Button1 = New System.Windows.Forms.Button
        Me.txt_common_id = New SybeRio.LimitTextBox
        Me.txt_parking = New SybeRio.LimitTextBox
        Me.txt_building_area = New SybeRio.LimitTextBox
        Me.txt_land_area = New SybeRio.LimitTextBox
        Me.txt_zip_bottom = New SybeRio.LimitTextBox
        Me.txt_zip_top = New SybeRio.LimitTextBox
        Me.txt_fax_bottom = New SybeRio.LimitTextBox
        Me.txt_fax_middle = New SybeRio.LimitTextBox
        Me.txt_fax_top = New SybeRio.LimitTextBox
        Me.txt_phone_bottom = New SybeRio.LimitTextBox
        Me.txt_phone_middle = New SybeRio.LimitTextBox
        Me.txt_phone_top = New SybeRio.LimitTextBox
        Me.col_history_edit = New System.Windows.Forms.DataGridViewButtonColumn
        Me.col_del = New System.Windows.Forms.DataGridViewButtonColumn
        Me.col_history_file = New System.Windows.Forms.DataGridViewButtonColumn
        Me.col_history_construction_name = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.col_construction_form = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn7 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn8 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Column9 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.col_delivery_date = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn9 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.col_history_business_cd = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.col_status = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.grp_house.SuspendLayout()
        Me.pnl_house.SuspendLayout()
        Me.tab_house.SuspendLayout()
        Me.tab_history.SuspendLayout()
        CType(Me.dg_history, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tab_appliance.SuspendLayout()
        CType(Me.dg_appliance, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tab_trader.SuspendLayout()
        CType(Me.dg_trader, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tab_diagnosis.SuspendLayout()
        CType(Me.dg_diagnosis, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pic_rogo, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'btn_back
        '
        Me.btn_back.BackColor = System.Drawing.Color.Gainsboro
        Me.btn_back.Location = New System.Drawing.Point(220, 2)
        Me.btn_back.Name = "btn_back"
        Me.btn_back.Size = New System.Drawing.Size(104, 36)
        Me.btn_back.TabIndex = 1
        Me.btn_back.Text = "戻る"
        Me.btn_back.UseVisualStyleBackColor = False
        '
        'grp_house
        '
        Me.grp_house.BackColor = System.Drawing.Color.FromArgb(CType(CType(130, Byte), Integer), CType(CType(195, Byte), Integer), CType(CType(240, Byte), Integer))
        Me.grp_house.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.grp_house.Controls.Add(Me.pnl_house)
        Me.grp_house.Controls.Add(Me.btn_regist_cancel)
        Me.grp_house.Controls.Add(Me.btn_house_regist)
        Me.grp_house.Controls.Add(Me.btn_house_cancel)
        Me.grp_house.Controls.Add(Me.btn_house_modify)
        Me.grp_house.Controls.Add(Me.btn_house_edit)
        Me.grp_house.Location = New System.Drawing.Point(60, 74)
        Me.grp_house.Name = "grp_house"
        Me.grp_house.Size = New System.Drawing.Size(872, 384)
        Me.grp_house.TabIndex = 3
        Me.grp_house.TabStop = False
        Me.grp_house.Text = "物件基本情報"
        '
        'pnl_house
        '
        Me.pnl_house.Controls.Add(Me.txt_common_id)
        Me.pnl_house.Controls.Add(Me.Label18)
        Me.pnl_house.Controls.Add(Me.Label10)
        Me.pnl_house.Controls.Add(Me.btn_copy)
        Me.pnl_house.Controls.Add(Me.txt_parking)
        Me.pnl_house.Controls.Add(Me.txt_building_area)
        Me.pnl_house.Controls.Add(Me.txt_land_area)
        Me.pnl_house.Controls.Add(Me.txt_zip_bottom)
        Me.pnl_house.Controls.Add(Me.txt_zip_top)
        Me.pnl_house.Controls.Add(Me.txt_fax_bottom)
        Me.pnl_house.Controls.Add(Me.txt_fax_middle)
        Me.pnl_house.Controls.Add(Me.txt_fax_top)
        Me.pnl_house.Controls.Add(Me.txt_phone_bottom)
        Me.pnl_house.Controls.Add(Me.txt_phone_middle)
        Me.pnl_house.Controls.Add(Me.txt_phone_top)
        Me.pnl_house.Controls.Add(Me.cmb_build_years)
        Me.pnl_house.Controls.Add(Me.cmb_building_unit)
        Me.pnl_house.Controls.Add(Me.cmb_land_unit)
        Me.pnl_house.Controls.Add(Me.btn_search_zip)
        Me.pnl_house.Controls.Add(Me.txt_house_memo)
        Me.pnl_house.Controls.Add(Me.Label3)
        Me.pnl_house.Controls.Add(Me.Label29)
        Me.pnl_house.Controls.Add(Me.Label22)
        Me.pnl_house.Controls.Add(Me.cmb_layout)
        Me.pnl_house.Controls.Add(Me.cmb_building_structure)
        Me.pnl_house.Controls.Add(Me.cmb_maker)
        Me.pnl_house.Controls.Add(Me.Label28)
        Me.pnl_house.Controls.Add(Me.Label21)
        Me.pnl_house.Controls.Add(Me.Label27)
        Me.pnl_house.Controls.Add(Me.cmb_building_type)
        Me.pnl_house.Controls.Add(Me.Label17)
        Me.pnl_house.Controls.Add(Me.Label20)
        Me.pnl_house.Controls.Add(Me.cmb_Possession)
        Me.pnl_house.Controls.Add(Me.Label16)
        Me.pnl_house.Controls.Add(Me.Label19)
        Me.pnl_house.Controls.Add(Me.Label1)
        Me.pnl_house.Controls.Add(Me.Label15)
        Me.pnl_house.Controls.Add(Me.Label14)
        Me.pnl_house.Controls.Add(Me.txt_address2)
        Me.pnl_house.Controls.Add(Me.txt_address)
        Me.pnl_house.Controls.Add(Me.txt_object_name)
        Me.pnl_house.Controls.Add(Me.Label9)
        Me.pnl_house.Controls.Add(Me.Label13)
        Me.pnl_house.Controls.Add(Me.Label12)
        Me.pnl_house.Controls.Add(Me.Label8)
        Me.pnl_house.Controls.Add(Me.Label7)
        Me.pnl_house.Controls.Add(Me.Label6)
        Me.pnl_house.Controls.Add(Me.Label5)
        Me.pnl_house.Controls.Add(Me.Label4)
        Me.pnl_house.Location = New System.Drawing.Point(97, 6)
        Me.pnl_house.Name = "pnl_house"
        Me.pnl_house.Size = New System.Drawing.Size(675, 350)
        Me.pnl_house.TabIndex = 232
        '
        'Label18
        '
        Me.Label18.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label18.Location = New System.Drawing.Point(14, 268)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(105, 23)
        Me.Label18.TabIndex = 171
        Me.Label18.Text = "共通ID"
        Me.Label18.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(174, 6)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(493, 24)
        Me.Label10.TabIndex = 169
        Me.Label10.Text = "「顧客情報をそのままコピー」ボタンをクリックすると、顧客基本情報で登録した「郵便番号」「お客様住所」" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "「マンション名など」「電話番号1」「FAX」が、対応した項目にコピーされます。"
        '
        'btn_copy
        '
        Me.btn_copy.BackColor = System.Drawing.Color.Gainsboro
        Me.btn_copy.Location = New System.Drawing.Point(14, 7)
        Me.btn_copy.Name = "btn_copy"
        Me.btn_copy.Size = New System.Drawing.Size(153, 23)
        Me.btn_copy.TabIndex = 2
        Me.btn_copy.TabStop = False
        Me.btn_copy.Text = "顧客情報をそのままコピー"
        Me.btn_copy.UseVisualStyleBackColor = False
        '
        'cmb_build_years
        '
        Me.cmb_build_years.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmb_build_years.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cmb_build_years.Items.AddRange(New Object() {"1900", "1901", "1902", "1903", "1904", "1905", "1906", "1907", "1908", "1909", "1910", "1911", "1912", "1913", "1914", "1915", "1916", "1917", "1918", "1919", "1920", "1921", "1922", "1923", "1924", "1925", "1926", "1927", "1928", "1929", "1930", "1931", "1932", "1933", "1934", "1935", "1936", "1937", "1938", "1939", "1940", "1941", "1942", "1943", "1944", "1945", "1946", "1947", "1948", "1949", "1950", "1951", "1952", "1953", "1954", "1955", "1956", "1957", "1958", "1959", "1960", "1961", "1962", "1963", "1964", "1965", "1966", "1967", "1968", "1969", "1970", "1971", "1972", "1973", "1974", "1975", "1976", "1977", "1978", "1979", "1980", "1981", "1982", "1983", "1984", "1985", "1986", "1987", "1988", "1989", "1990", "1991", "1992", "1993", "1994", "1995", "1996", "1997", "1998", "1999", "2000", "2001", "2002", "2003", "2004", "2005", "2006", "2007"})
        Me.cmb_build_years.Location = New System.Drawing.Point(119, 221)
        Me.cmb_build_years.Name = "cmb_build_years"
        Me.cmb_build_years.Size = New System.Drawing.Size(176, 24)
        Me.cmb_build_years.TabIndex = 18
        '
        'cmb_building_unit
        '
        Me.cmb_building_unit.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmb_building_unit.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cmb_building_unit.Items.AddRange(New Object() {"㎡", "坪"})
        Me.cmb_building_unit.Location = New System.Drawing.Point(504, 245)
        Me.cmb_building_unit.Name = "cmb_building_unit"
        Me.cmb_building_unit.Size = New System.Drawing.Size(86, 24)
        Me.cmb_building_unit.TabIndex = 23
        '
        'cmb_land_unit
        '
        Me.cmb_land_unit.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmb_land_unit.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cmb_land_unit.Items.AddRange(New Object() {"㎡", "坪"})
        Me.cmb_land_unit.Location = New System.Drawing.Point(223, 244)
        Me.cmb_land_unit.Name = "cmb_land_unit"
        Me.cmb_land_unit.Size = New System.Drawing.Size(72, 24)
        Me.cmb_land_unit.TabIndex = 21
        '
        'btn_search_zip
        '
        Me.btn_search_zip.BackColor = System.Drawing.Color.Gainsboro
        Me.btn_search_zip.Location = New System.Drawing.Point(247, 59)
        Me.btn_search_zip.Name = "btn_search_zip"
        Me.btn_search_zip.Size = New System.Drawing.Size(111, 23)
        Me.btn_search_zip.TabIndex = 167
        Me.btn_search_zip.TabStop = False
        Me.btn_search_zip.Text = "郵便番号から入力"
        Me.btn_search_zip.UseVisualStyleBackColor = False
        '
        'txt_house_memo
        '
        Me.txt_house_memo.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt_house_memo.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txt_house_memo.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.txt_house_memo.Location = New System.Drawing.Point(119, 291)
        Me.txt_house_memo.MaxLength = 200
        Me.txt_house_memo.Multiline = True
        Me.txt_house_memo.Name = "txt_house_memo"
        Me.txt_house_memo.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txt_house_memo.Size = New System.Drawing.Size(513, 54)
        Me.txt_house_memo.TabIndex = 25
        '
        'Label3
        '
        Me.Label3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label3.Location = New System.Drawing.Point(14, 291)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(105, 54)
        Me.Label3.TabIndex = 108
        Me.Label3.Text = "メモ" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "(200文字)"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label29
        '
        Me.Label29.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label29.Location = New System.Drawing.Point(14, 151)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(105, 23)
        Me.Label29.TabIndex = 99
        Me.Label29.Text = "駐車場台数"
        Me.Label29.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label22
        '
        Me.Label22.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label22.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label22.Location = New System.Drawing.Point(512, 128)
        Me.Label22.Name = "Label22"
        Me.Label22.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label22.Size = New System.Drawing.Size(16, 23)
        Me.Label22.TabIndex = 94
        Me.Label22.Text = "-"
        Me.Label22.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'cmb_layout
        '
        Me.cmb_layout.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmb_layout.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cmb_layout.Location = New System.Drawing.Point(400, 222)
        Me.cmb_layout.Name = "cmb_layout"
        Me.cmb_layout.Size = New System.Drawing.Size(208, 24)
        Me.cmb_layout.TabIndex = 19
        '
        'cmb_building_structure
        '
        Me.cmb_building_structure.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmb_building_structure.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cmb_building_structure.Location = New System.Drawing.Point(400, 198)
        Me.cmb_building_structure.Name = "cmb_building_structure"
        Me.cmb_building_structure.Size = New System.Drawing.Size(208, 24)
        Me.cmb_building_structure.TabIndex = 17
        '
        'cmb_maker
        '
        Me.cmb_maker.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmb_maker.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cmb_maker.Location = New System.Drawing.Point(119, 198)
        Me.cmb_maker.Name = "cmb_maker"
        Me.cmb_maker.Size = New System.Drawing.Size(176, 24)
        Me.cmb_maker.TabIndex = 16
        '
        'Label28
        '
        Me.Label28.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label28.Location = New System.Drawing.Point(295, 245)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(105, 23)
        Me.Label28.TabIndex = 98
        Me.Label28.Text = "建築面積"
        Me.Label28.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label21
        '
        Me.Label21.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label21.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label21.Location = New System.Drawing.Point(448, 128)
        Me.Label21.Name = "Label21"
        Me.Label21.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label21.Size = New System.Drawing.Size(16, 23)
        Me.Label21.TabIndex = 92
        Me.Label21.Text = "-"
        Me.Label21.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label27
        '
        Me.Label27.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label27.Location = New System.Drawing.Point(14, 245)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(105, 23)
        Me.Label27.TabIndex = 97
        Me.Label27.Text = "土地面積"
        Me.Label27.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'cmb_building_type
        '
        Me.cmb_building_type.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmb_building_type.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cmb_building_type.Location = New System.Drawing.Point(400, 174)
        Me.cmb_building_type.Name = "cmb_building_type"
        Me.cmb_building_type.Size = New System.Drawing.Size(208, 24)
        Me.cmb_building_type.TabIndex = 15
        '
        'Label17
        '
        Me.Label17.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label17.Location = New System.Drawing.Point(14, 222)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(105, 23)
        Me.Label17.TabIndex = 91
        Me.Label17.Text = "築年度"
        Me.Label17.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label20
        '
        Me.Label20.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label20.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label20.Location = New System.Drawing.Point(231, 128)
        Me.Label20.Name = "Label20"
        Me.Label20.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label20.Size = New System.Drawing.Size(16, 23)
        Me.Label20.TabIndex = 90
        Me.Label20.Text = "-"
        Me.Label20.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'cmb_Possession
        '
        Me.cmb_Possession.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmb_Possession.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cmb_Possession.Location = New System.Drawing.Point(119, 174)
        Me.cmb_Possession.Name = "cmb_Possession"
        Me.cmb_Possession.Size = New System.Drawing.Size(176, 24)
        Me.cmb_Possession.TabIndex = 14
        '
        'Label16
        '
        Me.Label16.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label16.Location = New System.Drawing.Point(295, 222)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(105, 24)
        Me.Label16.TabIndex = 90
        Me.Label16.Text = "間取り"
        Me.Label16.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label19
        '
        Me.Label19.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label19.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label19.Location = New System.Drawing.Point(167, 128)
        Me.Label19.Name = "Label19"
        Me.Label19.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label19.Size = New System.Drawing.Size(16, 23)
        Me.Label19.TabIndex = 88
        Me.Label19.Text = "-"
        Me.Label19.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label1
        '
        Me.Label1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label1.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label1.Location = New System.Drawing.Point(167, 59)
        Me.Label1.Name = "Label1"
        Me.Label1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label1.Size = New System.Drawing.Size(16, 23)
        Me.Label1.TabIndex = 86
        Me.Label1.Text = "-"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label15
        '
        Me.Label15.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label15.Location = New System.Drawing.Point(295, 198)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(105, 24)
        Me.Label15.TabIndex = 89
        Me.Label15.Text = "建築構造"
        Me.Label15.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label14
        '
        Me.Label14.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label14.Location = New System.Drawing.Point(14, 198)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(105, 24)
        Me.Label14.TabIndex = 88
        Me.Label14.Text = "ハウスメーカー"
        Me.Label14.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txt_address2
        '
        Me.txt_address2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt_address2.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txt_address2.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.txt_address2.Location = New System.Drawing.Point(119, 105)
        Me.txt_address2.MaxLength = 150
        Me.txt_address2.Name = "txt_address2"
        Me.txt_address2.Size = New System.Drawing.Size(513, 23)
        Me.txt_address2.TabIndex = 6
        '
        'txt_address
        '
        Me.txt_address.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt_address.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txt_address.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.txt_address.Location = New System.Drawing.Point(119, 82)
        Me.txt_address.MaxLength = 300
        Me.txt_address.Name = "txt_address"
        Me.txt_address.Size = New System.Drawing.Size(513, 23)
        Me.txt_address.TabIndex = 5
        '
        'txt_object_name
        '
        Me.txt_object_name.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt_object_name.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txt_object_name.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.txt_object_name.Location = New System.Drawing.Point(119, 36)
        Me.txt_object_name.MaxLength = 50
        Me.txt_object_name.Name = "txt_object_name"
        Me.txt_object_name.Size = New System.Drawing.Size(513, 23)
        Me.txt_object_name.TabIndex = 2
        '
        'Label9
        '
        Me.Label9.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label9.Location = New System.Drawing.Point(295, 128)
        Me.Label9.Name = "Label9"
        Me.Label9.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label9.Size = New System.Drawing.Size(105, 23)
        Me.Label9.TabIndex = 73
        Me.Label9.Text = "FAX"
        Me.Label9.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label13
        '
        Me.Label13.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label13.Location = New System.Drawing.Point(295, 174)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(105, 24)
        Me.Label13.TabIndex = 87
        Me.Label13.Text = "建築形態"
        Me.Label13.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label12
        '
        Me.Label12.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label12.Location = New System.Drawing.Point(14, 174)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(105, 24)
        Me.Label12.TabIndex = 85
        Me.Label12.Text = "所有形態"
        Me.Label12.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label8
        '
        Me.Label8.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label8.Location = New System.Drawing.Point(14, 128)
        Me.Label8.Name = "Label8"
        Me.Label8.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label8.Size = New System.Drawing.Size(105, 23)
        Me.Label8.TabIndex = 72
        Me.Label8.Text = "電話番号"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label7
        '
        Me.Label7.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label7.Location = New System.Drawing.Point(14, 105)
        Me.Label7.Name = "Label7"
        Me.Label7.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label7.Size = New System.Drawing.Size(105, 23)
        Me.Label7.TabIndex = 71
        Me.Label7.Text = "(マンション名など)"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label6
        '
        Me.Label6.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label6.Location = New System.Drawing.Point(14, 82)
        Me.Label6.Name = "Label6"
        Me.Label6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label6.Size = New System.Drawing.Size(105, 23)
        Me.Label6.TabIndex = 70
        Me.Label6.Text = "物件住所"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label5
        '
        Me.Label5.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label5.Location = New System.Drawing.Point(14, 59)
        Me.Label5.Name = "Label5"
        Me.Label5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label5.Size = New System.Drawing.Size(105, 23)
        Me.Label5.TabIndex = 69
        Me.Label5.Text = "郵便番号"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label4
        '
        Me.Label4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label4.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label4.ForeColor = System.Drawing.Color.Blue
        Me.Label4.Location = New System.Drawing.Point(14, 36)
        Me.Label4.Name = "Label4"
        Me.Label4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label4.Size = New System.Drawing.Size(105, 23)
        Me.Label4.TabIndex = 68
        Me.Label4.Text = "物件名"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'btn_regist_cancel
        '
        Me.btn_regist_cancel.BackColor = System.Drawing.Color.Gainsboro
        Me.btn_regist_cancel.Location = New System.Drawing.Point(478, 356)
        Me.btn_regist_cancel.Name = "btn_regist_cancel"
        Me.btn_regist_cancel.Size = New System.Drawing.Size(72, 23)
        Me.btn_regist_cancel.TabIndex = 14
        Me.btn_regist_cancel.Text = "キャンセル"
        Me.btn_regist_cancel.UseVisualStyleBackColor = False
        '
        'btn_house_regist
        '
        Me.btn_house_regist.BackColor = System.Drawing.Color.Gainsboro
        Me.btn_house_regist.Location = New System.Drawing.Point(358, 356)
        Me.btn_house_regist.Name = "btn_house_regist"
        Me.btn_house_regist.Size = New System.Drawing.Size(72, 23)
        Me.btn_house_regist.TabIndex = 13
        Me.btn_house_regist.Text = "登録"
        Me.btn_house_regist.UseVisualStyleBackColor = False
        '
        'btn_house_cancel
        '
        Me.btn_house_cancel.BackColor = System.Drawing.Color.Gainsboro
        Me.btn_house_cancel.Location = New System.Drawing.Point(518, 356)
        Me.btn_house_cancel.Name = "btn_house_cancel"
        Me.btn_house_cancel.Size = New System.Drawing.Size(72, 23)
        Me.btn_house_cancel.TabIndex = 17
        Me.btn_house_cancel.Text = "キャンセル"
        Me.btn_house_cancel.UseVisualStyleBackColor = False
        '
        'btn_house_modify
        '
        Me.btn_house_modify.BackColor = System.Drawing.Color.Gainsboro
        Me.btn_house_modify.Location = New System.Drawing.Point(406, 356)
        Me.btn_house_modify.Name = "btn_house_modify"
        Me.btn_house_modify.Size = New System.Drawing.Size(72, 23)
        Me.btn_house_modify.TabIndex = 16
        Me.btn_house_modify.Text = "適用する"
        Me.btn_house_modify.UseVisualStyleBackColor = False
        '
        'btn_house_edit
        '
        Me.btn_house_edit.BackColor = System.Drawing.Color.Gainsboro
        Me.btn_house_edit.Location = New System.Drawing.Point(294, 356)
        Me.btn_house_edit.Name = "btn_house_edit"
        Me.btn_house_edit.Size = New System.Drawing.Size(72, 23)
        Me.btn_house_edit.TabIndex = 15
        Me.btn_house_edit.Text = "修正する"
        Me.btn_house_edit.UseVisualStyleBackColor = False
        '
        'tab_house
        '
        Me.tab_house.Controls.Add(Me.tab_history)
        Me.tab_house.Controls.Add(Me.tab_appliance)
        Me.tab_house.Controls.Add(Me.tab_trader)
        Me.tab_house.Controls.Add(Me.tab_diagnosis)
        Me.tab_house.Location = New System.Drawing.Point(60, 461)
        Me.tab_house.Name = "tab_house"
        Me.tab_house.SelectedIndex = 0
        Me.tab_house.Size = New System.Drawing.Size(872, 215)
        Me.tab_house.TabIndex = 4
        '
        'tab_history
        '
        Me.tab_history.BackColor = System.Drawing.Color.FromArgb(CType(CType(130, Byte), Integer), CType(CType(195, Byte), Integer), CType(CType(240, Byte), Integer))
        Me.tab_history.Controls.Add(Me.Label11)
        Me.tab_history.Controls.Add(Me.btn_construction_new)
        Me.tab_history.Controls.Add(Me.dg_history)
        Me.tab_history.Controls.Add(Me.Label2)
        Me.tab_history.Location = New System.Drawing.Point(4, 22)
        Me.tab_history.Name = "tab_history"
        Me.tab_history.Size = New System.Drawing.Size(864, 189)
        Me.tab_history.TabIndex = 1
        Me.tab_history.Text = "工事履歴"
        '
        'Label11
        '
        Me.Label11.Location = New System.Drawing.Point(145, 27)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(383, 18)
        Me.Label11.TabIndex = 11
        Me.Label11.Text = "※新規で引合情報登録から見積情報登録まで行い、工事名が登録できます。"
        '
        'btn_construction_new
        '
        Me.btn_construction_new.BackColor = System.Drawing.Color.Gainsboro
        Me.btn_construction_new.Location = New System.Drawing.Point(32, 23)
        Me.btn_construction_new.Name = "btn_construction_new"
        Me.btn_construction_new.Size = New System.Drawing.Size(96, 23)
        Me.btn_construction_new.TabIndex = 10
        Me.btn_construction_new.Text = "新規工事登録"
        Me.btn_construction_new.UseVisualStyleBackColor = False
        '
        'dg_history
        '
        Me.dg_history.AllowUserToAddRows = False
        Me.dg_history.AllowUserToDeleteRows = False
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle1.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle1.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        DataGridViewCellStyle1.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle1.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dg_history.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle1
        Me.dg_history.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dg_history.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.col_history_edit, Me.col_del, Me.col_history_file, Me.col_history_construction_name, Me.col_construction_form, Me.DataGridViewTextBoxColumn7, Me.DataGridViewTextBoxColumn8, Me.Column9, Me.col_delivery_date, Me.DataGridViewTextBoxColumn9, Me.col_history_business_cd, Me.col_status})
        Me.dg_history.Location = New System.Drawing.Point(34, 51)
        Me.dg_history.Name = "dg_history"
        Me.dg_history.ReadOnly = True
        Me.dg_history.RowHeadersVisible = False
        Me.dg_history.RowTemplate.Height = 21
        Me.dg_history.Size = New System.Drawing.Size(814, 130)
        Me.dg_history.TabIndex = 9
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(32, 7)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(80, 16)
        Me.Label2.TabIndex = 0
        Me.Label2.Text = "工事履歴一覧"
        '
        'tab_appliance
        '
        Me.tab_appliance.BackColor = System.Drawing.Color.FromArgb(CType(CType(130, Byte), Integer), CType(CType(195, Byte), Integer), CType(CType(240, Byte), Integer))
        Me.tab_appliance.Controls.Add(Me.dg_appliance)
        Me.tab_appliance.Controls.Add(Me.btn_appliance_new)
        Me.tab_appliance.Controls.Add(Me.Label30)
        Me.tab_appliance.Location = New System.Drawing.Point(4, 22)
        Me.tab_appliance.Name = "tab_appliance"
        Me.tab_appliance.Size = New System.Drawing.Size(864, 189)
        Me.tab_appliance.TabIndex = 2
        Me.tab_appliance.Text = "器具情報"
        '
        'dg_appliance
        '
        Me.dg_appliance.AllowUserToAddRows = False
        Me.dg_appliance.AllowUserToDeleteRows = False
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle2.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle2.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        DataGridViewCellStyle2.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dg_appliance.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle2
        Me.dg_appliance.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dg_appliance.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.col_appliance_edit, Me.col_appliance_del, Me.Column3, Me.Column4, Me.col_appliance_name, Me.Column6, Me.Column7, Me.col_appliance_sequence_num, Me.col_appliance_business_cd})
        Me.dg_appliance.Location = New System.Drawing.Point(34, 51)
        Me.dg_appliance.Name = "dg_appliance"
        Me.dg_appliance.ReadOnly = True
        Me.dg_appliance.RowHeadersVisible = False
        Me.dg_appliance.RowTemplate.Height = 21
        Me.dg_appliance.Size = New System.Drawing.Size(814, 130)
        Me.dg_appliance.TabIndex = 8
        '
        'col_appliance_edit
        '
        DataGridViewCellStyle4.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle4.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle4.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle4.NullValue = "変更する"
        DataGridViewCellStyle4.SelectionBackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle4.SelectionForeColor = System.Drawing.Color.Black
        Me.col_appliance_edit.DefaultCellStyle = DataGridViewCellStyle4
        Me.col_appliance_edit.Frozen = True
        Me.col_appliance_edit.HeaderText = "変更"
        Me.col_appliance_edit.Name = "col_appliance_edit"
        Me.col_appliance_edit.ReadOnly = True
        Me.col_appliance_edit.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.col_appliance_edit.Width = 60
        '
        'col_appliance_del
        '
        DataGridViewCellStyle5.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle5.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle5.ForeColor = System.Drawing.Color.Red
        DataGridViewCellStyle5.NullValue = "削除する"
        DataGridViewCellStyle5.SelectionBackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle5.SelectionForeColor = System.Drawing.Color.Red
        Me.col_appliance_del.DefaultCellStyle = DataGridViewCellStyle5
        Me.col_appliance_del.Frozen = True
        Me.col_appliance_del.HeaderText = "削除"
        Me.col_appliance_del.Name = "col_appliance_del"
        Me.col_appliance_del.ReadOnly = True
        Me.col_appliance_del.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.col_appliance_del.Width = 60
        '
        'Column3
        '
        Me.Column3.DataPropertyName = "CONSTRUCTION_NAME"
        DataGridViewCellStyle6.BackColor = System.Drawing.Color.White
        DataGridViewCellStyle6.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle6.SelectionBackColor = System.Drawing.Color.White
        DataGridViewCellStyle6.SelectionForeColor = System.Drawing.Color.Black
        Me.Column3.DefaultCellStyle = DataGridViewCellStyle6
        Me.Column3.HeaderText = "工事名"
        Me.Column3.Name = "Column3"
        Me.Column3.ReadOnly = True
        Me.Column3.Width = 210
        '
        'Column4
        '
        Me.Column4.DataPropertyName = "PART"
        DataGridViewCellStyle7.BackColor = System.Drawing.Color.White
        DataGridViewCellStyle7.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle7.SelectionBackColor = System.Drawing.Color.White
        DataGridViewCellStyle7.SelectionForeColor = System.Drawing.Color.Black
        Me.Column4.DefaultCellStyle = DataGridViewCellStyle7
        Me.Column4.HeaderText = "部位"
        Me.Column4.Name = "Column4"
        Me.Column4.ReadOnly = True
        Me.Column4.Width = 120
        '
        'col_appliance_name
        '
        Me.col_appliance_name.DataPropertyName = "APPLIANCE"
        DataGridViewCellStyle8.BackColor = System.Drawing.Color.White
        DataGridViewCellStyle8.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle8.SelectionBackColor = System.Drawing.Color.White
        DataGridViewCellStyle8.SelectionForeColor = System.Drawing.Color.Black
        Me.col_appliance_name.DefaultCellStyle = DataGridViewCellStyle8
        Me.col_appliance_name.HeaderText = "器具"
        Me.col_appliance_name.Name = "col_appliance_name"
        Me.col_appliance_name.ReadOnly = True
        Me.col_appliance_name.Width = 120
        '
        'Column6
        '
        Me.Column6.DataPropertyName = "MAKER"
        DataGridViewCellStyle9.BackColor = System.Drawing.Color.White
        DataGridViewCellStyle9.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle9.SelectionBackColor = System.Drawing.Color.White
        DataGridViewCellStyle9.SelectionForeColor = System.Drawing.Color.Black
        Me.Column6.DefaultCellStyle = DataGridViewCellStyle9
        Me.Column6.HeaderText = "メーカー"
        Me.Column6.Name = "Column6"
        Me.Column6.ReadOnly = True
        Me.Column6.Width = 120
        '
        'Column7
        '
        Me.Column7.DataPropertyName = "ARTICLE_NUM"
        DataGridViewCellStyle10.BackColor = System.Drawing.Color.White
        DataGridViewCellStyle10.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle10.SelectionBackColor = System.Drawing.Color.White
        DataGridViewCellStyle10.SelectionForeColor = System.Drawing.Color.Black
        Me.Column7.DefaultCellStyle = DataGridViewCellStyle10
        Me.Column7.HeaderText = "品番"
        Me.Column7.Name = "Column7"
        Me.Column7.ReadOnly = True
        Me.Column7.Width = 120
        '
        'col_appliance_sequence_num
        '
        Me.col_appliance_sequence_num.DataPropertyName = "SEQUENCE_NUM"
        Me.col_appliance_sequence_num.HeaderText = "連番"
        Me.col_appliance_sequence_num.Name = "col_appliance_sequence_num"
        Me.col_appliance_sequence_num.ReadOnly = True
        Me.col_appliance_sequence_num.Visible = False
        '
        'col_appliance_business_cd
        '
        Me.col_appliance_business_cd.DataPropertyName = "BUSINESS_CD"
        Me.col_appliance_business_cd.HeaderText = "業務コード"
        Me.col_appliance_business_cd.Name = "col_appliance_business_cd"
        Me.col_appliance_business_cd.ReadOnly = True
        Me.col_appliance_business_cd.Visible = False
        '
        'btn_appliance_new
        '
        Me.btn_appliance_new.BackColor = System.Drawing.Color.Gainsboro
        Me.btn_appliance_new.Location = New System.Drawing.Point(32, 23)
        Me.btn_appliance_new.Name = "btn_appliance_new"
        Me.btn_appliance_new.Size = New System.Drawing.Size(96, 23)
        Me.btn_appliance_new.TabIndex = 7
        Me.btn_appliance_new.Text = "新たに追加する"
        Me.btn_appliance_new.UseVisualStyleBackColor = False
        '
        'Label30
        '
        Me.Label30.Location = New System.Drawing.Point(32, 7)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(120, 16)
        Me.Label30.TabIndex = 0
        Me.Label30.Text = "器具一覧"
        '
        'tab_trader
        '
        Me.tab_trader.BackColor = System.Drawing.Color.FromArgb(CType(CType(130, Byte), Integer), CType(CType(195, Byte), Integer), CType(CType(240, Byte), Integer))
        Me.tab_trader.Controls.Add(Me.dg_trader)
        Me.tab_trader.Controls.Add(Me.btn_cooperation_new)
        Me.tab_trader.Controls.Add(Me.Label39)
        Me.tab_trader.Location = New System.Drawing.Point(4, 22)
        Me.tab_trader.Name = "tab_trader"
        Me.tab_trader.Size = New System.Drawing.Size(864, 189)
        Me.tab_trader.TabIndex = 3
        Me.tab_trader.Text = "協力業者情報"
        '
        'dg_trader
        '
        Me.dg_trader.AllowUserToAddRows = False
        Me.dg_trader.AllowUserToDeleteRows = False
        DataGridViewCellStyle11.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle11.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle11.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        DataGridViewCellStyle11.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle11.SelectionBackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle11.SelectionForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle11.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dg_trader.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle11
        Me.dg_trader.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dg_trader.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.col_trader_edit, Me.col_trader_del, Me.col_trader_construction_name, Me.col_trader_gyousyu, Me.col_trader_subcontractor_name, Me.col_trader_phone, Me.col_trader_sequence_num, Me.col_trader_business_cd})
        Me.dg_trader.Location = New System.Drawing.Point(34, 51)
        Me.dg_trader.Name = "dg_trader"
        Me.dg_trader.ReadOnly = True
        Me.dg_trader.RowHeadersVisible = False
        Me.dg_trader.RowTemplate.Height = 21
        Me.dg_trader.Size = New System.Drawing.Size(814, 130)
        Me.dg_trader.TabIndex = 17
        '
        'col_trader_edit
        '
        DataGridViewCellStyle12.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle12.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle12.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle12.NullValue = "変更する"
        DataGridViewCellStyle12.SelectionBackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle12.SelectionForeColor = System.Drawing.Color.Black
        Me.col_trader_edit.DefaultCellStyle = DataGridViewCellStyle12
        Me.col_trader_edit.Frozen = True
        Me.col_trader_edit.HeaderText = "変更"
        Me.col_trader_edit.Name = "col_trader_edit"
        Me.col_trader_edit.ReadOnly = True
        Me.col_trader_edit.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.col_trader_edit.Width = 60
        '
        'col_trader_del
        '
        DataGridViewCellStyle13.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle13.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle13.ForeColor = System.Drawing.Color.Red
        DataGridViewCellStyle13.NullValue = "削除する"
        DataGridViewCellStyle13.SelectionBackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle13.SelectionForeColor = System.Drawing.Color.Red
        Me.col_trader_del.DefaultCellStyle = DataGridViewCellStyle13
        Me.col_trader_del.Frozen = True
        Me.col_trader_del.HeaderText = "削除"
        Me.col_trader_del.Name = "col_trader_del"
        Me.col_trader_del.ReadOnly = True
        Me.col_trader_del.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.col_trader_del.Width = 60
        '
        'col_trader_construction_name
        '
        Me.col_trader_construction_name.DataPropertyName = "CONSTRUCTION_NAME"
        DataGridViewCellStyle14.BackColor = System.Drawing.Color.White
        DataGridViewCellStyle14.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle14.SelectionBackColor = System.Drawing.Color.White
        DataGridViewCellStyle14.SelectionForeColor = System.Drawing.Color.Black
        Me.col_trader_construction_name.DefaultCellStyle = DataGridViewCellStyle14
        Me.col_trader_construction_name.HeaderText = "工事名"
        Me.col_trader_construction_name.Name = "col_trader_construction_name"
        Me.col_trader_construction_name.ReadOnly = True
        Me.col_trader_construction_name.Width = 290
        '
        'col_trader_gyousyu
        '
        Me.col_trader_gyousyu.DataPropertyName = "GYOUSYU"
        DataGridViewCellStyle15.BackColor = System.Drawing.Color.White
        DataGridViewCellStyle15.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle15.SelectionBackColor = System.Drawing.Color.White
        DataGridViewCellStyle15.SelectionForeColor = System.Drawing.Color.Black
        Me.col_trader_gyousyu.DefaultCellStyle = DataGridViewCellStyle15
        Me.col_trader_gyousyu.HeaderText = "業種"
        Me.col_trader_gyousyu.Name = "col_trader_gyousyu"
        Me.col_trader_gyousyu.ReadOnly = True
        Me.col_trader_gyousyu.Width = 150
        '
        'col_trader_subcontractor_name
        '
        Me.col_trader_subcontractor_name.DataPropertyName = "SUBCONTRACTOR_NAME"
        DataGridViewCellStyle16.BackColor = System.Drawing.Color.White
        DataGridViewCellStyle16.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle16.SelectionBackColor = System.Drawing.Color.White
        DataGridViewCellStyle16.SelectionForeColor = System.Drawing.Color.Black
        Me.col_trader_subcontractor_name.DefaultCellStyle = DataGridViewCellStyle16
        Me.col_trader_subcontractor_name.HeaderText = "施工業者"
        Me.col_trader_subcontractor_name.Name = "col_trader_subcontractor_name"
        Me.col_trader_subcontractor_name.ReadOnly = True
        Me.col_trader_subcontractor_name.Width = 150
        '
        'col_trader_phone
        '
        Me.col_trader_phone.DataPropertyName = "PHONE"
        DataGridViewCellStyle17.BackColor = System.Drawing.Color.White
        DataGridViewCellStyle17.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle17.SelectionBackColor = System.Drawing.Color.White
        DataGridViewCellStyle17.SelectionForeColor = System.Drawing.Color.Black
        Me.col_trader_phone.DefaultCellStyle = DataGridViewCellStyle17
        Me.col_trader_phone.HeaderText = "電話番号"
        Me.col_trader_phone.Name = "col_trader_phone"
        Me.col_trader_phone.ReadOnly = True
        '
        'col_trader_sequence_num
        '
        Me.col_trader_sequence_num.DataPropertyName = "SEQUENCE_NUM"
        Me.col_trader_sequence_num.HeaderText = "連番"
        Me.col_trader_sequence_num.Name = "col_trader_sequence_num"
        Me.col_trader_sequence_num.ReadOnly = True
        Me.col_trader_sequence_num.Visible = False
        '
        'col_trader_business_cd
        '
        Me.col_trader_business_cd.DataPropertyName = "BUSINESS_CD"
        Me.col_trader_business_cd.HeaderText = "業務コード"
        Me.col_trader_business_cd.Name = "col_trader_business_cd"
        Me.col_trader_business_cd.ReadOnly = True
        Me.col_trader_business_cd.Visible = False
        '
        'btn_cooperation_new
        '
        Me.btn_cooperation_new.BackColor = System.Drawing.Color.Gainsboro
        Me.btn_cooperation_new.Location = New System.Drawing.Point(32, 23)
        Me.btn_cooperation_new.Name = "btn_cooperation_new"
        Me.btn_cooperation_new.Size = New System.Drawing.Size(96, 23)
        Me.btn_cooperation_new.TabIndex = 11
        Me.btn_cooperation_new.Text = "新たに追加する"
        Me.btn_cooperation_new.UseVisualStyleBackColor = False
        '
        'Label39
        '
        Me.Label39.Location = New System.Drawing.Point(32, 7)
        Me.Label39.Name = "Label39"
        Me.Label39.Size = New System.Drawing.Size(88, 16)
        Me.Label39.TabIndex = 0
        Me.Label39.Text = "協力業者一覧"
        '
        'tab_diagnosis
        '
        Me.tab_diagnosis.BackColor = System.Drawing.Color.FromArgb(CType(CType(130, Byte), Integer), CType(CType(195, Byte), Integer), CType(CType(240, Byte), Integer))
        Me.tab_diagnosis.Controls.Add(Me.dg_diagnosis)
        Me.tab_diagnosis.Controls.Add(Me.btn_diagnosis_new)
        Me.tab_diagnosis.Controls.Add(Me.Label48)
        Me.tab_diagnosis.Location = New System.Drawing.Point(4, 22)
        Me.tab_diagnosis.Name = "tab_diagnosis"
        Me.tab_diagnosis.Size = New System.Drawing.Size(864, 189)
        Me.tab_diagnosis.TabIndex = 4
        Me.tab_diagnosis.Text = "診断"
        '
        'dg_diagnosis
        '
        Me.dg_diagnosis.AllowUserToAddRows = False
        Me.dg_diagnosis.AllowUserToDeleteRows = False
        DataGridViewCellStyle18.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle18.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle18.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        DataGridViewCellStyle18.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle18.SelectionBackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle18.SelectionForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle18.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dg_diagnosis.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle18
        Me.dg_diagnosis.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dg_diagnosis.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.col_diagnosis_edit, Me.col_diagnosis_del, Me.Column11, Me.Column12, Me.Column13, Me.col_diagnosis_sequence_num})
        Me.dg_diagnosis.Location = New System.Drawing.Point(34, 51)
        Me.dg_diagnosis.Name = "dg_diagnosis"
        Me.dg_diagnosis.ReadOnly = True
        Me.dg_diagnosis.RowHeadersVisible = False
        Me.dg_diagnosis.RowTemplate.Height = 21
        Me.dg_diagnosis.Size = New System.Drawing.Size(814, 130)
        Me.dg_diagnosis.TabIndex = 16
        '
        'col_diagnosis_edit
        '
        DataGridViewCellStyle19.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle19.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle19.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle19.NullValue = "変更する"
        DataGridViewCellStyle19.SelectionBackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle19.SelectionForeColor = System.Drawing.Color.Black
        Me.col_diagnosis_edit.DefaultCellStyle = DataGridViewCellStyle19
        Me.col_diagnosis_edit.Frozen = True
        Me.col_diagnosis_edit.HeaderText = "変更"
        Me.col_diagnosis_edit.Name = "col_diagnosis_edit"
        Me.col_diagnosis_edit.ReadOnly = True
        Me.col_diagnosis_edit.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.col_diagnosis_edit.Width = 60
        '
        'col_diagnosis_del
        '
        DataGridViewCellStyle20.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle20.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle20.ForeColor = System.Drawing.Color.Red
        DataGridViewCellStyle20.NullValue = "削除する"
        DataGridViewCellStyle20.SelectionBackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle20.SelectionForeColor = System.Drawing.Color.Red
        Me.col_diagnosis_del.DefaultCellStyle = DataGridViewCellStyle20
        Me.col_diagnosis_del.Frozen = True
        Me.col_diagnosis_del.HeaderText = "削除"
        Me.col_diagnosis_del.Name = "col_diagnosis_del"
        Me.col_diagnosis_del.ReadOnly = True
        Me.col_diagnosis_del.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.col_diagnosis_del.Width = 60
        '
        'Column11
        '
        Me.Column11.DataPropertyName = "DIAGNOSIS_DATE"
        DataGridViewCellStyle21.BackColor = System.Drawing.Color.White
        DataGridViewCellStyle21.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle21.SelectionBackColor = System.Drawing.Color.White
        DataGridViewCellStyle21.SelectionForeColor = System.Drawing.Color.Black
        Me.Column11.DefaultCellStyle = DataGridViewCellStyle21
        Me.Column11.HeaderText = "診断日"
        Me.Column11.Name = "Column11"
        Me.Column11.ReadOnly = True
        '
        'Column12
        '
        Me.Column12.DataPropertyName = "DIAGNOSIS_PERSON"
        DataGridViewCellStyle22.BackColor = System.Drawing.Color.White
        DataGridViewCellStyle22.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle22.SelectionBackColor = System.Drawing.Color.White
        DataGridViewCellStyle22.SelectionForeColor = System.Drawing.Color.Black
        Me.Column12.DefaultCellStyle = DataGridViewCellStyle22
        Me.Column12.HeaderText = "診断担当者"
        Me.Column12.Name = "Column12"
        Me.Column12.ReadOnly = True
        Me.Column12.Width = 160
        '
        'Column13
        '
        Me.Column13.DataPropertyName = "CLASS"
        DataGridViewCellStyle23.BackColor = System.Drawing.Color.White
        DataGridViewCellStyle23.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle23.SelectionBackColor = System.Drawing.Color.White
        DataGridViewCellStyle23.SelectionForeColor = System.Drawing.Color.Black
        Me.Column13.DefaultCellStyle = DataGridViewCellStyle23
        Me.Column13.HeaderText = "診断項目"
        Me.Column13.Name = "Column13"
        Me.Column13.ReadOnly = True
        Me.Column13.Width = 300
        '
        'col_diagnosis_sequence_num
        '
        Me.col_diagnosis_sequence_num.DataPropertyName = "SEQUENCE_NUM"
        Me.col_diagnosis_sequence_num.HeaderText = "連番"
        Me.col_diagnosis_sequence_num.Name = "col_diagnosis_sequence_num"
        Me.col_diagnosis_sequence_num.ReadOnly = True
        Me.col_diagnosis_sequence_num.Visible = False
        '
        'btn_diagnosis_new
        '
        Me.btn_diagnosis_new.BackColor = System.Drawing.Color.Gainsboro
        Me.btn_diagnosis_new.Location = New System.Drawing.Point(32, 23)
        Me.btn_diagnosis_new.Name = "btn_diagnosis_new"
        Me.btn_diagnosis_new.Size = New System.Drawing.Size(96, 23)
        Me.btn_diagnosis_new.TabIndex = 15
        Me.btn_diagnosis_new.Text = "新たに追加する"
        Me.btn_diagnosis_new.UseVisualStyleBackColor = False
        '
        'Label48
        '
        Me.Label48.Location = New System.Drawing.Point(32, 7)
        Me.Label48.Name = "Label48"
        Me.Label48.Size = New System.Drawing.Size(88, 16)
        Me.Label48.TabIndex = 1
        Me.Label48.Text = "診断履歴一覧"
        '
        'lbl_name
        '
        Me.lbl_name.Font = New System.Drawing.Font("MS UI Gothic", 15.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lbl_name.Location = New System.Drawing.Point(6, 47)
        Me.lbl_name.Name = "lbl_name"
        Me.lbl_name.Size = New System.Drawing.Size(975, 24)
        Me.lbl_name.TabIndex = 2
        '
        'pic_rogo
        '
        Me.pic_rogo.BackgroundImage = My.Resources.Resources.head_rogo_a
        Me.pic_rogo.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.pic_rogo.Location = New System.Drawing.Point(730, 0)
        Me.pic_rogo.Name = "pic_rogo"
        Me.pic_rogo.Size = New System.Drawing.Size(241, 44)
        Me.pic_rogo.TabIndex = 20
        Me.pic_rogo.TabStop = False
        '
        'Button1
        '
        Me.Button1.BackgroundImage = My.Resources.Resources.to_a
        Me.Button1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.Button1.Location = New System.Drawing.Point(24, 2)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(184, 36)
        Me.Button1.TabIndex = 0
        '
        'txt_common_id
        '
        Me.txt_common_id.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt_common_id.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txt_common_id.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txt_common_id.LmitType = SybeRio.LimitTextBox.num_LmitType.ALPHANUM
        Me.txt_common_id.Location = New System.Drawing.Point(119, 268)
        Me.txt_common_id.MaxLength = 32
        Me.txt_common_id.Name = "txt_common_id"
        Me.txt_common_id.Size = New System.Drawing.Size(513, 23)
        Me.txt_common_id.TabIndex = 24
        '
        'txt_parking
        '
        Me.txt_parking.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt_parking.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txt_parking.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txt_parking.LmitType = SybeRio.LimitTextBox.num_LmitType.NUMERIC
        Me.txt_parking.Location = New System.Drawing.Point(119, 151)
        Me.txt_parking.MaxLength = 2
        Me.txt_parking.Name = "txt_parking"
        Me.txt_parking.Size = New System.Drawing.Size(104, 23)
        Me.txt_parking.TabIndex = 13
        Me.txt_parking.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txt_building_area
        '
        Me.txt_building_area.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt_building_area.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txt_building_area.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txt_building_area.LmitType = SybeRio.LimitTextBox.num_LmitType.DECIMAL_NUM
        Me.txt_building_area.Location = New System.Drawing.Point(400, 245)
        Me.txt_building_area.MaxLength = 5
        Me.txt_building_area.Name = "txt_building_area"
        Me.txt_building_area.Size = New System.Drawing.Size(104, 23)
        Me.txt_building_area.TabIndex = 22
        Me.txt_building_area.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txt_land_area
        '
        Me.txt_land_area.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt_land_area.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txt_land_area.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txt_land_area.LmitType = SybeRio.LimitTextBox.num_LmitType.DECIMAL_NUM
        Me.txt_land_area.Location = New System.Drawing.Point(119, 245)
        Me.txt_land_area.MaxLength = 5
        Me.txt_land_area.Name = "txt_land_area"
        Me.txt_land_area.Size = New System.Drawing.Size(104, 23)
        Me.txt_land_area.TabIndex = 20
        Me.txt_land_area.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txt_zip_bottom
        '
        Me.txt_zip_bottom.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt_zip_bottom.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txt_zip_bottom.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txt_zip_bottom.LmitType = SybeRio.LimitTextBox.num_LmitType.NUMERIC
        Me.txt_zip_bottom.Location = New System.Drawing.Point(183, 59)
        Me.txt_zip_bottom.MaxLength = 4
        Me.txt_zip_bottom.Name = "txt_zip_bottom"
        Me.txt_zip_bottom.Size = New System.Drawing.Size(64, 23)
        Me.txt_zip_bottom.TabIndex = 4
        Me.txt_zip_bottom.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txt_zip_top
        '
        Me.txt_zip_top.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt_zip_top.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txt_zip_top.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txt_zip_top.LmitType = SybeRio.LimitTextBox.num_LmitType.NUMERIC
        Me.txt_zip_top.Location = New System.Drawing.Point(119, 59)
        Me.txt_zip_top.MaxLength = 3
        Me.txt_zip_top.Name = "txt_zip_top"
        Me.txt_zip_top.Size = New System.Drawing.Size(48, 23)
        Me.txt_zip_top.TabIndex = 3
        Me.txt_zip_top.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txt_fax_bottom
        '
        Me.txt_fax_bottom.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt_fax_bottom.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txt_fax_bottom.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txt_fax_bottom.LmitType = SybeRio.LimitTextBox.num_LmitType.NUMERIC
        Me.txt_fax_bottom.Location = New System.Drawing.Point(528, 128)
        Me.txt_fax_bottom.MaxLength = 4
        Me.txt_fax_bottom.Name = "txt_fax_bottom"
        Me.txt_fax_bottom.Size = New System.Drawing.Size(48, 23)
        Me.txt_fax_bottom.TabIndex = 12
        Me.txt_fax_bottom.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txt_fax_middle
        '
        Me.txt_fax_middle.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt_fax_middle.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txt_fax_middle.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txt_fax_middle.LmitType = SybeRio.LimitTextBox.num_LmitType.NUMERIC
        Me.txt_fax_middle.Location = New System.Drawing.Point(464, 128)
        Me.txt_fax_middle.MaxLength = 4
        Me.txt_fax_middle.Name = "txt_fax_middle"
        Me.txt_fax_middle.Size = New System.Drawing.Size(48, 23)
        Me.txt_fax_middle.TabIndex = 11
        Me.txt_fax_middle.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txt_fax_top
        '
        Me.txt_fax_top.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt_fax_top.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txt_fax_top.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txt_fax_top.LmitType = SybeRio.LimitTextBox.num_LmitType.NUMERIC
        Me.txt_fax_top.Location = New System.Drawing.Point(400, 128)
        Me.txt_fax_top.MaxLength = 5
        Me.txt_fax_top.Name = "txt_fax_top"
        Me.txt_fax_top.Size = New System.Drawing.Size(48, 23)
        Me.txt_fax_top.TabIndex = 10
        Me.txt_fax_top.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txt_phone_bottom
        '
        Me.txt_phone_bottom.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt_phone_bottom.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txt_phone_bottom.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txt_phone_bottom.LmitType = SybeRio.LimitTextBox.num_LmitType.NUMERIC
        Me.txt_phone_bottom.Location = New System.Drawing.Point(247, 128)
        Me.txt_phone_bottom.MaxLength = 4
        Me.txt_phone_bottom.Name = "txt_phone_bottom"
        Me.txt_phone_bottom.Size = New System.Drawing.Size(48, 23)
        Me.txt_phone_bottom.TabIndex = 9
        Me.txt_phone_bottom.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txt_phone_middle
        '
        Me.txt_phone_middle.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt_phone_middle.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txt_phone_middle.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txt_phone_middle.LmitType = SybeRio.LimitTextBox.num_LmitType.NUMERIC
        Me.txt_phone_middle.Location = New System.Drawing.Point(183, 128)
        Me.txt_phone_middle.MaxLength = 4
        Me.txt_phone_middle.Name = "txt_phone_middle"
        Me.txt_phone_middle.Size = New System.Drawing.Size(48, 23)
        Me.txt_phone_middle.TabIndex = 8
        Me.txt_phone_middle.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txt_phone_top
        '
        Me.txt_phone_top.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt_phone_top.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txt_phone_top.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txt_phone_top.LmitType = SybeRio.LimitTextBox.num_LmitType.NUMERIC
        Me.txt_phone_top.Location = New System.Drawing.Point(119, 128)
        Me.txt_phone_top.MaxLength = 5
        Me.txt_phone_top.Name = "txt_phone_top"
        Me.txt_phone_top.Size = New System.Drawing.Size(48, 23)
        Me.txt_phone_top.TabIndex = 7
        Me.txt_phone_top.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'col_history_edit
        '
        DataGridViewCellStyle24.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle24.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle24.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle24.NullValue = "修正する"
        DataGridViewCellStyle24.SelectionBackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle24.SelectionForeColor = System.Drawing.Color.Black
        Me.col_history_edit.DefaultCellStyle = DataGridViewCellStyle24
        Me.col_history_edit.Frozen = True
        Me.col_history_edit.HeaderText = "営業情報確認"
        Me.col_history_edit.Name = "col_history_edit"
        Me.col_history_edit.ReadOnly = True
        Me.col_history_edit.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        '
        'col_del
        '
        DataGridViewCellStyle25.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle25.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle25.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle25.NullValue = "削除する"
        DataGridViewCellStyle25.SelectionBackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle25.SelectionForeColor = System.Drawing.Color.Black
        Me.col_del.DefaultCellStyle = DataGridViewCellStyle25
        Me.col_del.Frozen = True
        Me.col_del.HeaderText = "削除"
        Me.col_del.Name = "col_del"
        Me.col_del.ReadOnly = True
        Me.col_del.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.col_del.Text = "削除する"
        Me.col_del.Width = 60
        '
        'col_history_file
        '
        DataGridViewCellStyle26.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle26.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle26.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle26.NullValue = "関連ファイル"
        DataGridViewCellStyle26.SelectionBackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle26.SelectionForeColor = System.Drawing.Color.Black
        Me.col_history_file.DefaultCellStyle = DataGridViewCellStyle26
        Me.col_history_file.HeaderText = "関連ファイル"
        Me.col_history_file.Name = "col_history_file"
        Me.col_history_file.ReadOnly = True
        Me.col_history_file.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        '
        'col_history_construction_name
        '
        Me.col_history_construction_name.DataPropertyName = "CONSTRUCTION_NAME"
        DataGridViewCellStyle27.BackColor = System.Drawing.Color.White
        DataGridViewCellStyle27.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle27.SelectionBackColor = System.Drawing.Color.White
        DataGridViewCellStyle27.SelectionForeColor = System.Drawing.Color.Black
        Me.col_history_construction_name.DefaultCellStyle = DataGridViewCellStyle27
        Me.col_history_construction_name.HeaderText = "工事名"
        Me.col_history_construction_name.Name = "col_history_construction_name"
        Me.col_history_construction_name.ReadOnly = True
        Me.col_history_construction_name.Width = 180
        '
        'col_construction_form
        '
        Me.col_construction_form.DataPropertyName = "CONSTRUCTION_FORM"
        Me.col_construction_form.HeaderText = "工事形態"
        Me.col_construction_form.Name = "col_construction_form"
        Me.col_construction_form.ReadOnly = True
        '
        'DataGridViewTextBoxColumn7
        '
        Me.DataGridViewTextBoxColumn7.DataPropertyName = "ESTIMATE_MONEY"
        DataGridViewCellStyle28.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle28.BackColor = System.Drawing.Color.White
        DataGridViewCellStyle28.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle28.Format = "##,#0"
        DataGridViewCellStyle28.SelectionBackColor = System.Drawing.Color.White
        DataGridViewCellStyle28.SelectionForeColor = System.Drawing.Color.Black
        Me.DataGridViewTextBoxColumn7.DefaultCellStyle = DataGridViewCellStyle28
        Me.DataGridViewTextBoxColumn7.HeaderText = "見積金額"
        Me.DataGridViewTextBoxColumn7.Name = "DataGridViewTextBoxColumn7"
        Me.DataGridViewTextBoxColumn7.ReadOnly = True
        Me.DataGridViewTextBoxColumn7.Width = 95
        '
        'DataGridViewTextBoxColumn8
        '
        Me.DataGridViewTextBoxColumn8.DataPropertyName = "LAST_ORDER_MONEY"
        DataGridViewCellStyle29.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle29.BackColor = System.Drawing.Color.White
        DataGridViewCellStyle29.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle29.Format = "##,#0"
        DataGridViewCellStyle29.SelectionBackColor = System.Drawing.Color.White
        DataGridViewCellStyle29.SelectionForeColor = System.Drawing.Color.Black
        Me.DataGridViewTextBoxColumn8.DefaultCellStyle = DataGridViewCellStyle29
        Me.DataGridViewTextBoxColumn8.HeaderText = "契約金額"
        Me.DataGridViewTextBoxColumn8.Name = "DataGridViewTextBoxColumn8"
        Me.DataGridViewTextBoxColumn8.ReadOnly = True
        Me.DataGridViewTextBoxColumn8.Width = 95
        '
        'Column9
        '
        Me.Column9.DataPropertyName = "ORDER_DATE"
        DataGridViewCellStyle30.BackColor = System.Drawing.Color.White
        DataGridViewCellStyle30.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle30.SelectionBackColor = System.Drawing.Color.White
        DataGridViewCellStyle30.SelectionForeColor = System.Drawing.Color.Black
        Me.Column9.DefaultCellStyle = DataGridViewCellStyle30
        Me.Column9.HeaderText = "契約日"
        Me.Column9.Name = "Column9"
        Me.Column9.ReadOnly = True
        Me.Column9.Width = 80
        '
        'col_delivery_date
        '
        Me.col_delivery_date.DataPropertyName = "delivery_date"
        DataGridViewCellStyle3.BackColor = System.Drawing.Color.White
        DataGridViewCellStyle3.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle3.SelectionBackColor = System.Drawing.Color.White
        DataGridViewCellStyle3.SelectionForeColor = System.Drawing.Color.Black
        Me.col_delivery_date.DefaultCellStyle = DataGridViewCellStyle3
        Me.col_delivery_date.HeaderText = "引渡日"
        Me.col_delivery_date.Name = "col_delivery_date"
        Me.col_delivery_date.ReadOnly = True
        Me.col_delivery_date.Width = 80
        '
        'DataGridViewTextBoxColumn9
        '
        Me.DataGridViewTextBoxColumn9.DataPropertyName = "STATUS_NAME"
        DataGridViewCellStyle31.BackColor = System.Drawing.Color.White
        DataGridViewCellStyle31.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle31.SelectionBackColor = System.Drawing.Color.White
        DataGridViewCellStyle31.SelectionForeColor = System.Drawing.Color.Black
        Me.DataGridViewTextBoxColumn9.DefaultCellStyle = DataGridViewCellStyle31
        Me.DataGridViewTextBoxColumn9.HeaderText = "ステータス"
        Me.DataGridViewTextBoxColumn9.Name = "DataGridViewTextBoxColumn9"
        Me.DataGridViewTextBoxColumn9.ReadOnly = True
        Me.DataGridViewTextBoxColumn9.Width = 75
        '
        'col_history_business_cd
        '
        Me.col_history_business_cd.DataPropertyName = "BUSINESS_CD"
        Me.col_history_business_cd.HeaderText = "業務コード"
        Me.col_history_business_cd.Name = "col_history_business_cd"
        Me.col_history_business_cd.ReadOnly = True
        Me.col_history_business_cd.Visible = False
        '
        'col_status
        '
        Me.col_status.DataPropertyName = "STATUS"
        Me.col_status.HeaderText = "ステータス"
        Me.col_status.Name = "col_status"
        Me.col_status.ReadOnly = True
        Me.col_status.Visible = False
        '
        'frm_house_info
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 12)
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(200, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(985, 701)
        Me.ControlBox = False
        Me.Controls.Add(Me.pic_rogo)
        Me.Controls.Add(Me.tab_house)
        Me.Controls.Add(Me.grp_house)
        Me.Controls.Add(Me.lbl_name)
        Me.Controls.Add(Me.btn_back)
        Me.Controls.Add(Me.Button1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frm_house_info"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.grp_house.ResumeLayout(False)
        Me.pnl_house.ResumeLayout(False)
        Me.pnl_house.PerformLayout()
        Me.tab_house.ResumeLayout(False)
        Me.tab_history.ResumeLayout(False)
        CType(Me.dg_history, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tab_appliance.ResumeLayout(False)
        CType(Me.dg_appliance, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tab_trader.ResumeLayout(False)
        CType(Me.dg_trader, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tab_diagnosis.ResumeLayout(False)
        CType(Me.dg_diagnosis, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pic_rogo, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
End Class
