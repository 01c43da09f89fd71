Partial Class frm_search_condition
    Inherits System.Windows.Forms.Form

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart5()
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        '
        'cmb_construction_Condition1
        '
        Me.cmb_construction_Condition1.Items.AddRange(New Object() {"を含む", "を含まない", "に等しい", "に等しくない", "以上", "以下"})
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
        'chk_construction1
        '
        Me.chk_construction1.Location = New System.Drawing.Point(4, 16)
        Me.chk_construction1.Name = "chk_construction1"
        Me.chk_construction1.Size = New System.Drawing.Size(16, 24)
        Me.chk_construction1.TabIndex = 6
        Me.chk_construction1.Visible = False
        '
        'grp_appliance
        '
        Me.grp_appliance.BackColor = System.Drawing.Color.FromArgb(CType(CType(130, Byte), Integer), CType(CType(195, Byte), Integer), CType(CType(240, Byte), Integer))
        Me.grp_appliance.Controls.Add(Me.btn_appliance_search)
        Me.grp_appliance.Controls.Add(Me.txt_appliance_construction_name_1)
        Me.grp_appliance.Controls.Add(Me.txt_appliance_article_num_1)
        Me.grp_appliance.Controls.Add(Me.cmb_appliance_maker_1)
        Me.grp_appliance.Controls.Add(Me.cmb_appliance_appliance_1)
        Me.grp_appliance.Controls.Add(Me.cmb_appliance_part_1)
        Me.grp_appliance.Controls.Add(Me.cmb_appliance_Condition1)
        Me.grp_appliance.Controls.Add(Me.cmb_appliance1)
        Me.grp_appliance.Controls.Add(Me.chk_appliance1)
        Me.grp_appliance.Location = New System.Drawing.Point(478, 104)
        Me.grp_appliance.Name = "grp_appliance"
        Me.grp_appliance.Size = New System.Drawing.Size(453, 42)
        Me.grp_appliance.TabIndex = 25
        Me.grp_appliance.TabStop = False
        Me.grp_appliance.Text = "器具情報"
        '
        'btn_appliance_search
        '
        Me.btn_appliance_search.Enabled = False
        Me.btn_appliance_search.Location = New System.Drawing.Point(396, 13)
        Me.btn_appliance_search.Name = "btn_appliance_search"
        Me.btn_appliance_search.Size = New System.Drawing.Size(52, 24)
        Me.btn_appliance_search.TabIndex = 326
        Me.btn_appliance_search.Text = "検索"
        Me.btn_appliance_search.UseVisualStyleBackColor = True
        '
        'txt_appliance_construction_name_1
        '
        Me.txt_appliance_construction_name_1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt_appliance_construction_name_1.Location = New System.Drawing.Point(19, 53)
        Me.txt_appliance_construction_name_1.MaxLength = 50
        Me.txt_appliance_construction_name_1.Name = "txt_appliance_construction_name_1"
        Me.txt_appliance_construction_name_1.Size = New System.Drawing.Size(177, 19)
        Me.txt_appliance_construction_name_1.TabIndex = 82
        '
        'txt_appliance_article_num_1
        '
        Me.txt_appliance_article_num_1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt_appliance_article_num_1.Location = New System.Drawing.Point(19, 154)
        Me.txt_appliance_article_num_1.MaxLength = 25
        Me.txt_appliance_article_num_1.Name = "txt_appliance_article_num_1"
        Me.txt_appliance_article_num_1.Size = New System.Drawing.Size(177, 19)
        Me.txt_appliance_article_num_1.TabIndex = 78
        '
        'cmb_appliance_maker_1
        '
        Me.cmb_appliance_maker_1.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cmb_appliance_maker_1.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.cmb_appliance_maker_1.Location = New System.Drawing.Point(19, 104)
        Me.cmb_appliance_maker_1.Name = "cmb_appliance_maker_1"
        Me.cmb_appliance_maker_1.Size = New System.Drawing.Size(177, 20)
        Me.cmb_appliance_maker_1.TabIndex = 61
        '
        'cmb_appliance_appliance_1
        '
        Me.cmb_appliance_appliance_1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmb_appliance_appliance_1.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cmb_appliance_appliance_1.Location = New System.Drawing.Point(19, 128)
        Me.cmb_appliance_appliance_1.Name = "cmb_appliance_appliance_1"
        Me.cmb_appliance_appliance_1.Size = New System.Drawing.Size(177, 20)
        Me.cmb_appliance_appliance_1.TabIndex = 60
        '
        'cmb_appliance_part_1
        '
        Me.cmb_appliance_part_1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmb_appliance_part_1.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cmb_appliance_part_1.Location = New System.Drawing.Point(19, 80)
        Me.cmb_appliance_part_1.Name = "cmb_appliance_part_1"
        Me.cmb_appliance_part_1.Size = New System.Drawing.Size(177, 20)
        Me.cmb_appliance_part_1.TabIndex = 59
        '
        'cmb_appliance_Condition1
        '
        Me.cmb_appliance_Condition1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmb_appliance_Condition1.Enabled = False
        Me.cmb_appliance_Condition1.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cmb_appliance_Condition1.Items.AddRange(New Object() {"を含む", "を含まない", "に等しい", "に等しくない", "以上", "以下"})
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
        'chk_appliance1
        '
        Me.chk_appliance1.Location = New System.Drawing.Point(3, 14)
        Me.chk_appliance1.Name = "chk_appliance1"
        Me.chk_appliance1.Size = New System.Drawing.Size(16, 24)
        Me.chk_appliance1.TabIndex = 11
        Me.chk_appliance1.Visible = False
        '
        'grp_subcontractor
        '
        Me.grp_subcontractor.BackColor = System.Drawing.Color.FromArgb(CType(CType(130, Byte), Integer), CType(CType(195, Byte), Integer), CType(CType(240, Byte), Integer))
        Me.grp_subcontractor.Controls.Add(Me.btn_subcontractor_search)
        Me.grp_subcontractor.Controls.Add(Me.cmb_subcontractor_trader_1)
        Me.grp_subcontractor.Controls.Add(Me.txt_subcontractor_construction_1)
        Me.grp_subcontractor.Controls.Add(Me.txt_subcontractor_phone_top_1)
        Me.grp_subcontractor.Controls.Add(Me.cmb_subcontractor_gyousyu_1)
        Me.grp_subcontractor.Controls.Add(Me.txt_subcontractor_person_1)
        Me.grp_subcontractor.Controls.Add(Me.cmb_subcontractor_Condition1)
        Me.grp_subcontractor.Controls.Add(Me.cmb_subcontractor1)
        Me.grp_subcontractor.Controls.Add(Me.chk_subcontractor1)
        Me.grp_subcontractor.Location = New System.Drawing.Point(478, 154)
        Me.grp_subcontractor.Name = "grp_subcontractor"
        Me.grp_subcontractor.Size = New System.Drawing.Size(453, 42)
        Me.grp_subcontractor.TabIndex = 28
        Me.grp_subcontractor.TabStop = False
        Me.grp_subcontractor.Text = "協力業者情報"
        '
        'btn_subcontractor_search
        '
        Me.btn_subcontractor_search.Enabled = False
        Me.btn_subcontractor_search.Location = New System.Drawing.Point(395, 12)
        Me.btn_subcontractor_search.Name = "btn_subcontractor_search"
        Me.btn_subcontractor_search.Size = New System.Drawing.Size(52, 24)
        Me.btn_subcontractor_search.TabIndex = 327
        Me.btn_subcontractor_search.Text = "検索"
        Me.btn_subcontractor_search.UseVisualStyleBackColor = True
        '
        'cmb_subcontractor_trader_1
        '
        Me.cmb_subcontractor_trader_1.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cmb_subcontractor_trader_1.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.cmb_subcontractor_trader_1.Location = New System.Drawing.Point(18, 90)
        Me.cmb_subcontractor_trader_1.Name = "cmb_subcontractor_trader_1"
        Me.cmb_subcontractor_trader_1.Size = New System.Drawing.Size(177, 20)
        Me.cmb_subcontractor_trader_1.TabIndex = 216
        '
        'txt_subcontractor_construction_1
        '
        Me.txt_subcontractor_construction_1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt_subcontractor_construction_1.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txt_subcontractor_construction_1.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.txt_subcontractor_construction_1.Location = New System.Drawing.Point(19, 47)
        Me.txt_subcontractor_construction_1.MaxLength = 50
        Me.txt_subcontractor_construction_1.Name = "txt_subcontractor_construction_1"
        Me.txt_subcontractor_construction_1.Size = New System.Drawing.Size(177, 19)
        Me.txt_subcontractor_construction_1.TabIndex = 181
        '
        'txt_subcontractor_phone_top_1
        '
        Me.txt_subcontractor_phone_top_1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt_subcontractor_phone_top_1.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txt_subcontractor_phone_top_1.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txt_subcontractor_phone_top_1.LmitType = LimitTextBox.num_LmitType.PHONE
        Me.txt_subcontractor_phone_top_1.Location = New System.Drawing.Point(19, 133)
        Me.txt_subcontractor_phone_top_1.MaxLength = 15
        Me.txt_subcontractor_phone_top_1.Name = "txt_subcontractor_phone_top_1"
        Me.txt_subcontractor_phone_top_1.Size = New System.Drawing.Size(177, 19)
        Me.txt_subcontractor_phone_top_1.TabIndex = 176
        '
        'cmb_subcontractor_gyousyu_1
        '
        Me.cmb_subcontractor_gyousyu_1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmb_subcontractor_gyousyu_1.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cmb_subcontractor_gyousyu_1.Location = New System.Drawing.Point(19, 68)
        Me.cmb_subcontractor_gyousyu_1.Name = "cmb_subcontractor_gyousyu_1"
        Me.cmb_subcontractor_gyousyu_1.Size = New System.Drawing.Size(177, 20)
        Me.cmb_subcontractor_gyousyu_1.TabIndex = 173
        '
        'txt_subcontractor_person_1
        '
        Me.txt_subcontractor_person_1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt_subcontractor_person_1.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txt_subcontractor_person_1.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.txt_subcontractor_person_1.Location = New System.Drawing.Point(19, 112)
        Me.txt_subcontractor_person_1.MaxLength = 40
        Me.txt_subcontractor_person_1.Name = "txt_subcontractor_person_1"
        Me.txt_subcontractor_person_1.Size = New System.Drawing.Size(177, 19)
        Me.txt_subcontractor_person_1.TabIndex = 175
        '
        'cmb_subcontractor_Condition1
        '
        Me.cmb_subcontractor_Condition1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmb_subcontractor_Condition1.Enabled = False
        Me.cmb_subcontractor_Condition1.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cmb_subcontractor_Condition1.Items.AddRange(New Object() {"を含む", "を含まない", "に等しい", "に等しくない", "以上", "以下"})
        Me.cmb_subcontractor_Condition1.Location = New System.Drawing.Point(303, 14)
        Me.cmb_subcontractor_Condition1.Name = "cmb_subcontractor_Condition1"
        Me.cmb_subcontractor_Condition1.Size = New System.Drawing.Size(84, 20)
        Me.cmb_subcontractor_Condition1.TabIndex = 48
        '
        'cmb_subcontractor1
        '
        Me.cmb_subcontractor1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmb_subcontractor1.Enabled = False
        Me.cmb_subcontractor1.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cmb_subcontractor1.Items.AddRange(New Object() {"工事名", "業種", "施工業者", "施工担当者", "電話番号"})
        Me.cmb_subcontractor1.Location = New System.Drawing.Point(19, 15)
        Me.cmb_subcontractor1.Name = "cmb_subcontractor1"
        Me.cmb_subcontractor1.Size = New System.Drawing.Size(105, 21)
        Me.cmb_subcontractor1.TabIndex = 46
        '
        'chk_subcontractor1
        '
        Me.chk_subcontractor1.Location = New System.Drawing.Point(4, 15)
        Me.chk_subcontractor1.Name = "chk_subcontractor1"
        Me.chk_subcontractor1.Size = New System.Drawing.Size(16, 21)
        Me.chk_subcontractor1.TabIndex = 11
        Me.chk_subcontractor1.Visible = False
        '
        'btn_Search_Or
        '
        Me.btn_Search_Or.BackColor = System.Drawing.Color.Gainsboro
        Me.btn_Search_Or.Location = New System.Drawing.Point(376, 78)
        Me.btn_Search_Or.Name = "btn_Search_Or"
        Me.btn_Search_Or.Size = New System.Drawing.Size(230, 36)
        Me.btn_Search_Or.TabIndex = 30
        Me.btn_Search_Or.Text = "いずれかの条件を満たして検索  (or)"
        Me.btn_Search_Or.UseVisualStyleBackColor = False
        '
        'grp_pet
        '
        Me.grp_pet.BackColor = System.Drawing.Color.FromArgb(CType(CType(130, Byte), Integer), CType(CType(195, Byte), Integer), CType(CType(240, Byte), Integer))
        Me.grp_pet.Controls.Add(Me.btn_pet_search_2)
        Me.grp_pet.Controls.Add(Me.btn_pet_search)
        Me.grp_pet.Controls.Add(Me.txt_pet_memo_1)
        Me.grp_pet.Controls.Add(Me.txt_pet_kind_1)
        Me.grp_pet.Controls.Add(Me.lbl_pet_cond)
        Me.grp_pet.Controls.Add(Me.cmb_Pet_Condition2)
        Me.grp_pet.Controls.Add(Me.cmb_Pet_Condition1)
        Me.grp_pet.Controls.Add(Me.cmb_pet1)
        Me.grp_pet.Controls.Add(Me.chk_pet2)
        Me.grp_pet.Controls.Add(Me.chk_pet1)
        Me.grp_pet.Location = New System.Drawing.Point(478, 254)
        Me.grp_pet.Name = "grp_pet"
        Me.grp_pet.Size = New System.Drawing.Size(453, 67)
        Me.grp_pet.TabIndex = 17
        Me.grp_pet.TabStop = False
        Me.grp_pet.Text = "ペット情報"
        '
        'btn_pet_search_2
        '
        Me.btn_pet_search_2.Enabled = False
        Me.btn_pet_search_2.Location = New System.Drawing.Point(393, 39)
        Me.btn_pet_search_2.Name = "btn_pet_search_2"
        Me.btn_pet_search_2.Size = New System.Drawing.Size(52, 24)
        Me.btn_pet_search_2.TabIndex = 330
        Me.btn_pet_search_2.Text = "検索"
        Me.btn_pet_search_2.UseVisualStyleBackColor = True
        '
        'btn_pet_search
        '
        Me.btn_pet_search.Enabled = False
        Me.btn_pet_search.Location = New System.Drawing.Point(393, 14)
        Me.btn_pet_search.Name = "btn_pet_search"
        Me.btn_pet_search.Size = New System.Drawing.Size(52, 24)
        Me.btn_pet_search.TabIndex = 329
        Me.btn_pet_search.Text = "検索"
        Me.btn_pet_search.UseVisualStyleBackColor = True
        '
        'txt_pet_memo_1
        '
        Me.txt_pet_memo_1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt_pet_memo_1.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txt_pet_memo_1.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.txt_pet_memo_1.Location = New System.Drawing.Point(8, 96)
        Me.txt_pet_memo_1.MaxLength = 40
        Me.txt_pet_memo_1.Name = "txt_pet_memo_1"
        Me.txt_pet_memo_1.Size = New System.Drawing.Size(176, 19)
        Me.txt_pet_memo_1.TabIndex = 279
        Me.txt_pet_memo_1.Visible = False
        '
        'txt_pet_kind_1
        '
        Me.txt_pet_kind_1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt_pet_kind_1.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txt_pet_kind_1.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.txt_pet_kind_1.Location = New System.Drawing.Point(8, 76)
        Me.txt_pet_kind_1.MaxLength = 40
        Me.txt_pet_kind_1.Name = "txt_pet_kind_1"
        Me.txt_pet_kind_1.Size = New System.Drawing.Size(176, 19)
        Me.txt_pet_kind_1.TabIndex = 278
        Me.txt_pet_kind_1.Visible = False
        '
        'lbl_pet_cond
        '
        Me.lbl_pet_cond.AutoSize = True
        Me.lbl_pet_cond.Location = New System.Drawing.Point(20, 46)
        Me.lbl_pet_cond.Name = "lbl_pet_cond"
        Me.lbl_pet_cond.Size = New System.Drawing.Size(72, 12)
        Me.lbl_pet_cond.TabIndex = 277
        Me.lbl_pet_cond.Text = "ペット情報あり"
        '
        'cmb_Pet_Condition2
        '
        Me.cmb_Pet_Condition2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmb_Pet_Condition2.Enabled = False
        Me.cmb_Pet_Condition2.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cmb_Pet_Condition2.Items.AddRange(New Object() {"を含む", "を含まない", "に等しい", "に等しくない", "以上", "以下"})
        Me.cmb_Pet_Condition2.Location = New System.Drawing.Point(303, 41)
        Me.cmb_Pet_Condition2.Name = "cmb_Pet_Condition2"
        Me.cmb_Pet_Condition2.Size = New System.Drawing.Size(84, 20)
        Me.cmb_Pet_Condition2.TabIndex = 276
        '
        'cmb_Pet_Condition1
        '
        Me.cmb_Pet_Condition1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmb_Pet_Condition1.Enabled = False
        Me.cmb_Pet_Condition1.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cmb_Pet_Condition1.Items.AddRange(New Object() {"を含む", "を含まない", "に等しい", "に等しくない", "以上", "以下"})
        Me.cmb_Pet_Condition1.Location = New System.Drawing.Point(303, 16)
        Me.cmb_Pet_Condition1.Name = "cmb_Pet_Condition1"
        Me.cmb_Pet_Condition1.Size = New System.Drawing.Size(84, 20)
        Me.cmb_Pet_Condition1.TabIndex = 275
        '
        'cmb_pet1
        '
        Me.cmb_pet1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmb_pet1.Enabled = False
        Me.cmb_pet1.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cmb_pet1.Items.AddRange(New Object() {"種類", "メモ"})
        Me.cmb_pet1.Location = New System.Drawing.Point(19, 16)
        Me.cmb_pet1.Name = "cmb_pet1"
        Me.cmb_pet1.Size = New System.Drawing.Size(105, 21)
        Me.cmb_pet1.TabIndex = 215
        '
        'chk_pet2
        '
        Me.chk_pet2.Location = New System.Drawing.Point(3, 39)
        Me.chk_pet2.Name = "chk_pet2"
        Me.chk_pet2.Size = New System.Drawing.Size(16, 24)
        Me.chk_pet2.TabIndex = 216
        Me.chk_pet2.Visible = False
        '
        'chk_pet1
        '
        Me.chk_pet1.Location = New System.Drawing.Point(3, 14)
        Me.chk_pet1.Name = "chk_pet1"
        Me.chk_pet1.Size = New System.Drawing.Size(16, 24)
        Me.chk_pet1.TabIndex = 215
        Me.chk_pet1.Visible = False
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.Color.FromArgb(CType(CType(130, Byte), Integer), CType(CType(195, Byte), Integer), CType(CType(240, Byte), Integer))
        Me.Label1.Location = New System.Drawing.Point(18, 46)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(939, 78)
        Me.Label1.TabIndex = 31
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.Color.FromArgb(CType(CType(130, Byte), Integer), CType(CType(195, Byte), Integer), CType(CType(240, Byte), Integer))
        Me.Label2.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.Blue
        Me.Label2.Location = New System.Drawing.Point(26, 56)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(221, 12)
        Me.Label2.TabIndex = 32
        Me.Label2.Text = "[1]最初に、検索方法を選択してください。"
        '
        'TabControl1
        '
        Me.TabControl1.Controls.Add(Me.tp_search_condition)
        Me.TabControl1.Controls.Add(Me.tp_search_history)
        Me.TabControl1.Location = New System.Drawing.Point(16, 131)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(945, 348)
        Me.TabControl1.TabIndex = 33
        '
        'tp_search_condition
        '
        Me.tp_search_condition.BackColor = System.Drawing.Color.FromArgb(CType(CType(130, Byte), Integer), CType(CType(195, Byte), Integer), CType(CType(240, Byte), Integer))
        Me.tp_search_condition.Controls.Add(Me.grp_customer)
        Me.tp_search_condition.Controls.Add(Me.grp_family)
        Me.tp_search_condition.Controls.Add(Me.grp_construction)
        Me.tp_search_condition.Controls.Add(Me.Label8)
        Me.tp_search_condition.Controls.Add(Me.grp_diagnosis)
        Me.tp_search_condition.Controls.Add(Me.grp_subcontractor)
        Me.tp_search_condition.Controls.Add(Me.grp_pet)
        Me.tp_search_condition.Controls.Add(Me.grp_appliance)
        Me.tp_search_condition.Controls.Add(Me.grp_house)
        Me.tp_search_condition.Controls.Add(Me.Label5)
        Me.tp_search_condition.Controls.Add(Me.Label3)
        Me.tp_search_condition.Controls.Add(Me.grp_history)
        Me.tp_search_condition.Controls.Add(Me.grp_introducer)
        Me.tp_search_condition.Location = New System.Drawing.Point(4, 22)
        Me.tp_search_condition.Name = "tp_search_condition"
        Me.tp_search_condition.Padding = New System.Windows.Forms.Padding(3)
        Me.tp_search_condition.Size = New System.Drawing.Size(937, 322)
        Me.tp_search_condition.TabIndex = 0
        Me.tp_search_condition.Text = "検索条件"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.BackColor = System.Drawing.Color.FromArgb(CType(CType(130, Byte), Integer), CType(CType(195, Byte), Integer), CType(CType(240, Byte), Integer))
        Me.Label8.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label8.ForeColor = System.Drawing.Color.Red
        Me.Label8.Location = New System.Drawing.Point(6, 39)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(598, 12)
        Me.Label8.TabIndex = 35
        Me.Label8.Text = "※郵便番号・電話番号1・FAX・電話番号2については、「-（ハイフン）」も検索対象" & _
            "となりますのでご注意ください。"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.BackColor = System.Drawing.Color.FromArgb(CType(CType(130, Byte), Integer), CType(CType(195, Byte), Integer), CType(CType(240, Byte), Integer))
        Me.Label5.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label5.ForeColor = System.Drawing.Color.Red
        Me.Label5.Location = New System.Drawing.Point(6, 27)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(213, 12)
        Me.Label5.TabIndex = 34
        Me.Label5.Text = "※検索条件は１つずつ設定してください。"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.BackColor = System.Drawing.Color.FromArgb(CType(CType(130, Byte), Integer), CType(CType(195, Byte), Integer), CType(CType(240, Byte), Integer))
        Me.Label3.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label3.ForeColor = System.Drawing.Color.Blue
        Me.Label3.Location = New System.Drawing.Point(6, 12)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(550, 12)
        Me.Label3.TabIndex = 33
        Me.Label3.Text = "[2]次に、検索条件を入力・選択し、[検索]ボタンを１つずつクリックしてください。" & _
            "条件は複数登録できます。"
        '
        'tp_search_history
        '
        Me.tp_search_history.BackColor = System.Drawing.Color.FromArgb(CType(CType(130, Byte), Integer), CType(CType(195, Byte), Integer), CType(CType(240, Byte), Integer))
        Me.tp_search_history.Controls.Add(Me.btn_delete_his)
        Me.tp_search_history.Controls.Add(Me.dg_history)
        Me.tp_search_history.Controls.Add(Me.Label4)
        Me.tp_search_history.Location = New System.Drawing.Point(4, 22)
        Me.tp_search_history.Name = "tp_search_history"
        Me.tp_search_history.Padding = New System.Windows.Forms.Padding(3)
        Me.tp_search_history.Size = New System.Drawing.Size(937, 322)
        Me.tp_search_history.TabIndex = 1
        Me.tp_search_history.Text = "検索履歴"
        '
        'btn_delete_his
        '
        Me.btn_delete_his.Location = New System.Drawing.Point(724, 2)
        Me.btn_delete_his.Name = "btn_delete_his"
        Me.btn_delete_his.Size = New System.Drawing.Size(201, 22)
        Me.btn_delete_his.TabIndex = 36
        Me.btn_delete_his.Text = "すべての検索履歴を削除する"
        Me.btn_delete_his.UseVisualStyleBackColor = True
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
        Me.dg_history.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.col_search, Me.col_delete, Me.col_search_condition_jp, Me.col_save_date_time, Me.col_search_no, Me.col_search_sub_no, Me.col_search_condition_en, Me.col_not_flag})
        Me.dg_history.Location = New System.Drawing.Point(8, 27)
        Me.dg_history.Name = "dg_history"
        Me.dg_history.ReadOnly = True
        Me.dg_history.RowHeadersVisible = False
        Me.dg_history.RowTemplate.Height = 21
        Me.dg_history.Size = New System.Drawing.Size(917, 290)
        Me.dg_history.TabIndex = 35
        '
        'col_search
        '
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle2.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle2.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle2.NullValue = "検索"
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.Color.Black
        Me.col_search.DefaultCellStyle = DataGridViewCellStyle2
        Me.col_search.Frozen = True
        Me.col_search.HeaderText = "検索"
        Me.col_search.Name = "col_search"
        Me.col_search.ReadOnly = True
        Me.col_search.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.col_search.Width = 50
        '
        'col_delete
        '
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle3.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle3.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle3.NullValue = "削除"
        DataGridViewCellStyle3.SelectionBackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle3.SelectionForeColor = System.Drawing.Color.Black
        Me.col_delete.DefaultCellStyle = DataGridViewCellStyle3
        Me.col_delete.Frozen = True
        Me.col_delete.HeaderText = "削除"
        Me.col_delete.Name = "col_delete"
        Me.col_delete.ReadOnly = True
        Me.col_delete.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.col_delete.Width = 50
        '
        'col_search_condition_jp
        '
        Me.col_search_condition_jp.DataPropertyName = "CONDITION_JP"
        DataGridViewCellStyle4.BackColor = System.Drawing.Color.White
        DataGridViewCellStyle4.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle4.SelectionBackColor = System.Drawing.Color.White
        DataGridViewCellStyle4.SelectionForeColor = System.Drawing.Color.Black
        Me.col_search_condition_jp.DefaultCellStyle = DataGridViewCellStyle4
        Me.col_search_condition_jp.Frozen = True
        Me.col_search_condition_jp.HeaderText = "検索条件"
        Me.col_search_condition_jp.Name = "col_search_condition_jp"
        Me.col_search_condition_jp.ReadOnly = True
        Me.col_search_condition_jp.Width = 600
        '
        'col_save_date_time
        '
        Me.col_save_date_time.DataPropertyName = "SEARCH_DATE_TIME"
        DataGridViewCellStyle5.BackColor = System.Drawing.Color.SkyBlue
        DataGridViewCellStyle5.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle5.Format = "G"
        DataGridViewCellStyle5.NullValue = Nothing
        DataGridViewCellStyle5.SelectionBackColor = System.Drawing.Color.White
        DataGridViewCellStyle5.SelectionForeColor = System.Drawing.Color.Black
        Me.col_save_date_time.DefaultCellStyle = DataGridViewCellStyle5
        Me.col_save_date_time.Frozen = True
        Me.col_save_date_time.HeaderText = "保存日時"
        Me.col_save_date_time.Name = "col_save_date_time"
        Me.col_save_date_time.ReadOnly = True
        Me.col_save_date_time.Width = 190
        '
        'col_search_no
        '
        Me.col_search_no.DataPropertyName = "SEARCH_NO"
        Me.col_search_no.Frozen = True
        Me.col_search_no.HeaderText = "検索番号"
        Me.col_search_no.Name = "col_search_no"
        Me.col_search_no.ReadOnly = True
        Me.col_search_no.Visible = False
        '
        'col_search_sub_no
        '
        Me.col_search_sub_no.DataPropertyName = "SEARCH_SUB_NO"
        Me.col_search_sub_no.HeaderText = "検索枝番"
        Me.col_search_sub_no.Name = "col_search_sub_no"
        Me.col_search_sub_no.ReadOnly = True
        Me.col_search_sub_no.Visible = False
        '
        'col_search_condition_en
        '
        Me.col_search_condition_en.DataPropertyName = "CONDITION_EN"
        Me.col_search_condition_en.HeaderText = "検索条件英語"
        Me.col_search_condition_en.Name = "col_search_condition_en"
        Me.col_search_condition_en.ReadOnly = True
        Me.col_search_condition_en.Visible = False
        '
        'col_not_flag
        '
        Me.col_not_flag.DataPropertyName = "NOT_FLG"
        Me.col_not_flag.HeaderText = "NOT検索"
        Me.col_not_flag.Name = "col_not_flag"
        Me.col_not_flag.ReadOnly = True
        Me.col_not_flag.Visible = False
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.BackColor = System.Drawing.Color.FromArgb(CType(CType(130, Byte), Integer), CType(CType(195, Byte), Integer), CType(CType(240, Byte), Integer))
        Me.Label4.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label4.ForeColor = System.Drawing.Color.Blue
        Me.Label4.Location = New System.Drawing.Point(6, 12)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(550, 12)
        Me.Label4.TabIndex = 34
        Me.Label4.Text = "[2]次に、検索条件を入力・選択し、[検索]ボタンを１つずつクリックしてください。" & _
            "条件は複数登録できます。"
        '
        'Label6
        '
        Me.Label6.BackColor = System.Drawing.Color.FromArgb(CType(CType(130, Byte), Integer), CType(CType(195, Byte), Integer), CType(CType(240, Byte), Integer))
        Me.Label6.Location = New System.Drawing.Point(18, 482)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(939, 154)
        Me.Label6.TabIndex = 34
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.BackColor = System.Drawing.Color.FromArgb(CType(CType(130, Byte), Integer), CType(CType(195, Byte), Integer), CType(CType(240, Byte), Integer))
        Me.Label7.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label7.ForeColor = System.Drawing.Color.Blue
        Me.Label7.Location = New System.Drawing.Point(26, 492)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(634, 12)
        Me.Label7.TabIndex = 35
        Me.Label7.Text = "［3］検索条件と件数が表示されます。検索結果を表示したい場合は、【検索結果を一覧表示】ボタンをクリックし" & _
            "てください。"
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.Label9)
        Me.GroupBox1.Controls.Add(Me.lbl_rc_count)
        Me.GroupBox1.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.GroupBox1.Location = New System.Drawing.Point(517, 512)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(128, 119)
        Me.GroupBox1.TabIndex = 36
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "該当件数"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label9.Location = New System.Drawing.Point(97, 92)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(24, 15)
        Me.Label9.TabIndex = 1
        Me.Label9.Text = "件"
        Me.Label9.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lbl_rc_count
        '
        Me.lbl_rc_count.Font = New System.Drawing.Font("ＭＳ ゴシック", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lbl_rc_count.Location = New System.Drawing.Point(6, 84)
        Me.lbl_rc_count.Name = "lbl_rc_count"
        Me.lbl_rc_count.Size = New System.Drawing.Size(91, 30)
        Me.lbl_rc_count.TabIndex = 0
        Me.lbl_rc_count.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(376, 134)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(498, 12)
        Me.Label10.TabIndex = 37
        Me.Label10.Text = "検索履歴は20回分の検索まで保存されます。20回を超える場合は古い履歴から自動的に削除さ" & _
            "れます。"
        '
        'GroupBox2
        '
        Me.GroupBox2.BackColor = System.Drawing.Color.FromArgb(CType(CType(130, Byte), Integer), CType(CType(195, Byte), Integer), CType(CType(240, Byte), Integer))
        Me.GroupBox2.Controls.Add(Me.btn_to_view)
        Me.GroupBox2.Controls.Add(Me.chk_reg_condition)
        Me.GroupBox2.Controls.Add(Me.Label11)
        Me.GroupBox2.Location = New System.Drawing.Point(659, 551)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(284, 79)
        Me.GroupBox2.TabIndex = 38
        Me.GroupBox2.TabStop = False
        '
        'btn_to_view
        '
        Me.btn_to_view.BackColor = System.Drawing.Color.Gainsboro
        Me.btn_to_view.Enabled = False
        Me.btn_to_view.Location = New System.Drawing.Point(6, 36)
        Me.btn_to_view.Name = "btn_to_view"
        Me.btn_to_view.Size = New System.Drawing.Size(272, 34)
        Me.btn_to_view.TabIndex = 39
        Me.btn_to_view.Text = "検索結果を一覧表示"
        Me.btn_to_view.UseVisualStyleBackColor = False
        '
        'chk_reg_condition
        '
        Me.chk_reg_condition.AutoSize = True
        Me.chk_reg_condition.Checked = True
        Me.chk_reg_condition.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chk_reg_condition.Location = New System.Drawing.Point(196, 14)
        Me.chk_reg_condition.Name = "chk_reg_condition"
        Me.chk_reg_condition.Size = New System.Drawing.Size(15, 14)
        Me.chk_reg_condition.TabIndex = 37
        Me.chk_reg_condition.UseVisualStyleBackColor = True
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.BackColor = System.Drawing.Color.FromArgb(CType(CType(130, Byte), Integer), CType(CType(195, Byte), Integer), CType(CType(240, Byte), Integer))
        Me.Label11.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label11.ForeColor = System.Drawing.Color.Blue
        Me.Label11.Location = New System.Drawing.Point(11, 15)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(169, 12)
        Me.Label11.TabIndex = 36
        Me.Label11.Text = "一覧表示時の検索条件を保存"
        '
        'pic_rogo
        '
        Me.pic_rogo.BackgroundImage = My.Resources.Resources.head_rogo_a
        Me.pic_rogo.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.pic_rogo.Location = New System.Drawing.Point(730, 0)
        Me.pic_rogo.Name = "pic_rogo"
        Me.pic_rogo.Size = New System.Drawing.Size(241, 44)
        Me.pic_rogo.TabIndex = 29
        Me.pic_rogo.TabStop = False
        '
        'Button2
        '
        Me.Button2.BackgroundImage = My.Resources.Resources.to_a
        Me.Button2.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.Button2.Location = New System.Drawing.Point(16, 8)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(183, 36)
        Me.Button2.TabIndex = 5
        '
        'frm_search_condition
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 12)
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(200, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(974, 645)
        Me.ControlBox = False
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.Label10)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.txt_SearchCondition)
        Me.Controls.Add(Me.TabControl1)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.btn_Search_Or)
        Me.Controls.Add(Me.pic_rogo)
        Me.Controls.Add(Me.txt_searchSQL)
        Me.Controls.Add(Me.btn_Search)
        Me.Controls.Add(Me.btn_clear_condition)
        Me.Controls.Add(Me.btn_Add_Condition)
        Me.Controls.Add(Me.Button2)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.Label6)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frm_search_condition"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.grp_customer.ResumeLayout(False)
        Me.grp_customer.PerformLayout()
        Me.grp_family.ResumeLayout(False)
        Me.grp_family.PerformLayout()
        Me.grp_introducer.ResumeLayout(False)
        Me.grp_introducer.PerformLayout()
        Me.grp_history.ResumeLayout(False)
        Me.grp_history.PerformLayout()
        Me.grp_house.ResumeLayout(False)
        Me.grp_house.PerformLayout()
        Me.grp_diagnosis.ResumeLayout(False)
        Me.grp_diagnosis.PerformLayout()
        Me.grp_construction.ResumeLayout(False)
        Me.grp_construction.PerformLayout()
        Me.grp_appliance.ResumeLayout(False)
        Me.grp_appliance.PerformLayout()
        Me.grp_subcontractor.ResumeLayout(False)
        Me.grp_subcontractor.PerformLayout()
        Me.grp_pet.ResumeLayout(False)
        Me.grp_pet.PerformLayout()
        Me.TabControl1.ResumeLayout(False)
        Me.tp_search_condition.ResumeLayout(False)
        Me.tp_search_condition.PerformLayout()
        Me.tp_search_history.ResumeLayout(False)
        Me.tp_search_history.PerformLayout()
        CType(Me.dg_history, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        CType(Me.pic_rogo, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
