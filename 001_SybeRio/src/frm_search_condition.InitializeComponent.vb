Partial Public Class frm_search_condition
    Inherits System.Windows.Forms.Form

    'メモ: 以下のプロシージャは Windows フォーム デザイナで必要です。
    'Windows フォーム デザイナを使用して変更できます。  
    'コード エディタを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.btn_Add_Condition = New System.Windows.Forms.Button()
        Me.btn_clear_condition = New System.Windows.Forms.Button()
        Me.btn_Search = New System.Windows.Forms.Button()
        Me.grp_customer = New System.Windows.Forms.GroupBox()
        Me.txt_order_money_2 = New SybeRio.LimitTextBox()
        Me.txt_order_money_1 = New SybeRio.LimitTextBox()
        Me.cmb_Condition2 = New System.Windows.Forms.ComboBox()
        Me.cmb_Condition1 = New System.Windows.Forms.ComboBox()
        Me.cmb_day_2 = New System.Windows.Forms.ComboBox()
        Me.cmb_month_2 = New System.Windows.Forms.ComboBox()
        Me.cmb_year_2 = New System.Windows.Forms.ComboBox()
        Me.txt_Common_birthday_1 = New System.Windows.Forms.TextBox()
        Me.btn_common_1 = New System.Windows.Forms.Button()
        Me.btn_customer_search = New System.Windows.Forms.Button()
        Me.cmb_attribute2_1 = New System.Windows.Forms.ComboBox()
        Me.cmb_attribute1_1 = New System.Windows.Forms.ComboBox()
        Me.txt_salesman_name_1 = New System.Windows.Forms.ComboBox()
        Me.txt_Common_order_money_1 = New SybeRio.LimitTextBox()
        Me.txt_recognition_1 = New System.Windows.Forms.TextBox()
        Me.cmb_attribute_1 = New System.Windows.Forms.ComboBox()
        Me.cmb_customer_rank_1 = New System.Windows.Forms.ComboBox()
        Me.lbl_day_1 = New System.Windows.Forms.Label()
        Me.lbl_month_1 = New System.Windows.Forms.Label()
        Me.cmb_Common1 = New System.Windows.Forms.ComboBox()
        Me.lbl_year_1 = New System.Windows.Forms.Label()
        Me.cmb_day_1 = New System.Windows.Forms.ComboBox()
        Me.cmb_month_1 = New System.Windows.Forms.ComboBox()
        Me.cmb_year_1 = New System.Windows.Forms.ComboBox()
        Me.cmb_sex_1 = New System.Windows.Forms.ComboBox()
        Me.cmb_kind_1 = New System.Windows.Forms.ComboBox()
        Me.cmb_Common_Condition1 = New System.Windows.Forms.ComboBox()
        Me.txt_Common_mail_top_1 = New SybeRio.LimitTextBox()
        Me.txt_Common_name_1 = New System.Windows.Forms.TextBox()
        Me.chk_Common1 = New System.Windows.Forms.CheckBox()
        Me.txt_Common_name_kana_1 = New SybeRio.LimitTextBox()
        Me.txt_Common_zip_code_top_1 = New SybeRio.LimitTextBox()
        Me.txt_Common_fax_top_1 = New SybeRio.LimitTextBox()
        Me.txt_Common_address1_1 = New System.Windows.Forms.TextBox()
        Me.txt_Common_address2_1 = New System.Windows.Forms.TextBox()
        Me.txt_Common_mobile_top_1 = New SybeRio.LimitTextBox()
        Me.txt_Common_phone_top_1 = New SybeRio.LimitTextBox()
        Me.grp_family = New System.Windows.Forms.GroupBox()
        Me.btn_Family_1 = New System.Windows.Forms.Button()
        Me.txt_Family_birthday_1 = New System.Windows.Forms.TextBox()
        Me.cmb_Condition12 = New System.Windows.Forms.ComboBox()
        Me.cmb_Condition11 = New System.Windows.Forms.ComboBox()
        Me.cmb_day_12 = New System.Windows.Forms.ComboBox()
        Me.cmb_month_12 = New System.Windows.Forms.ComboBox()
        Me.cmb_year_12 = New System.Windows.Forms.ComboBox()
        Me.cmb_day_11 = New System.Windows.Forms.ComboBox()
        Me.cmb_month_11 = New System.Windows.Forms.ComboBox()
        Me.cmb_year_11 = New System.Windows.Forms.ComboBox()
        Me.btn_family_search = New System.Windows.Forms.Button()
        Me.txt_Family_name_kana_1 = New SybeRio.LimitTextBox()
        Me.cmb_Family_living_1 = New System.Windows.Forms.ComboBox()
        Me.cmb_Family_sex_1 = New System.Windows.Forms.ComboBox()
        Me.txt_Family_name_1 = New System.Windows.Forms.TextBox()
        Me.lbl_Family_birthday_day_1 = New System.Windows.Forms.Label()
        Me.cmb_Family_generation_1 = New System.Windows.Forms.ComboBox()
        Me.lbl_Family_birthday_month_1 = New System.Windows.Forms.Label()
        Me.cmb_Family_relation_1 = New System.Windows.Forms.ComboBox()
        Me.lbl_Family_birthday_year_1 = New System.Windows.Forms.Label()
        Me.cmb_Family_birthday_year_1 = New System.Windows.Forms.ComboBox()
        Me.cmb_Family_birthday_day_1 = New System.Windows.Forms.ComboBox()
        Me.cmb_Family_birthday_month_1 = New System.Windows.Forms.ComboBox()
        Me.cmb_Family_Condition1 = New System.Windows.Forms.ComboBox()
        Me.cmb_Family1 = New System.Windows.Forms.ComboBox()
        Me.chk_Family1 = New System.Windows.Forms.CheckBox()
        Me.grp_introducer = New System.Windows.Forms.GroupBox()
        Me.btn_introducer_search = New System.Windows.Forms.Button()
        Me.txt_intr_customer_cd_1 = New SybeRio.LimitTextBox()
        Me.txt_intr_fax_top_1 = New SybeRio.LimitTextBox()
        Me.txt_intr_mobile_top_1 = New SybeRio.LimitTextBox()
        Me.txt_intr_phone_top_1 = New SybeRio.LimitTextBox()
        Me.txt_intr_address2_1 = New System.Windows.Forms.TextBox()
        Me.txt_intr_address1_1 = New System.Windows.Forms.TextBox()
        Me.txt_intr_name_kana_1 = New SybeRio.LimitTextBox()
        Me.txt_intr_name_1 = New System.Windows.Forms.TextBox()
        Me.txt_intr_zip_top_1 = New SybeRio.LimitTextBox()
        Me.chk_introducer1 = New System.Windows.Forms.CheckBox()
        Me.cmb_introducer_Condition1 = New System.Windows.Forms.ComboBox()
        Me.cmb_introducer1 = New System.Windows.Forms.ComboBox()
        Me.txt_SearchCondition = New System.Windows.Forms.TextBox()
        Me.grp_history = New System.Windows.Forms.GroupBox()
        Me.btn_History_1 = New System.Windows.Forms.Button()
        Me.txt_history_birthday_1 = New System.Windows.Forms.TextBox()
        Me.cmb_Condition22 = New System.Windows.Forms.ComboBox()
        Me.cmb_Condition21 = New System.Windows.Forms.ComboBox()
        Me.cmb_day_22 = New System.Windows.Forms.ComboBox()
        Me.cmb_month_22 = New System.Windows.Forms.ComboBox()
        Me.cmb_year_22 = New System.Windows.Forms.ComboBox()
        Me.cmb_day_21 = New System.Windows.Forms.ComboBox()
        Me.cmb_month_21 = New System.Windows.Forms.ComboBox()
        Me.cmb_year_21 = New System.Windows.Forms.ComboBox()
        Me.btn_history_search = New System.Windows.Forms.Button()
        Me.cmb_history_salesman_1 = New System.Windows.Forms.ComboBox()
        Me.lbl_history_day_1 = New System.Windows.Forms.Label()
        Me.lbl_history_month_1 = New System.Windows.Forms.Label()
        Me.lbl_history_year_1 = New System.Windows.Forms.Label()
        Me.cmb_history_day_1 = New System.Windows.Forms.ComboBox()
        Me.cmb_history_month_1 = New System.Windows.Forms.ComboBox()
        Me.cmb_history_year_1 = New System.Windows.Forms.ComboBox()
        Me.cmb_histoy_kind_1 = New System.Windows.Forms.ComboBox()
        Me.txt_history_subject_1 = New System.Windows.Forms.TextBox()
        Me.cmb_history_Condition1 = New System.Windows.Forms.ComboBox()
        Me.cmb_history1 = New System.Windows.Forms.ComboBox()
        Me.chk_history1 = New System.Windows.Forms.CheckBox()
        Me.txt_searchSQL = New System.Windows.Forms.TextBox()
        Me.grp_house = New System.Windows.Forms.GroupBox()
        Me.txt_House_birthday_1 = New System.Windows.Forms.TextBox()
        Me.btn_house_1 = New System.Windows.Forms.Button()
        Me.cmb_Condition32 = New System.Windows.Forms.ComboBox()
        Me.cmb_Condition31 = New System.Windows.Forms.ComboBox()
        Me.cmb_year_32 = New System.Windows.Forms.ComboBox()
        Me.cmb_year_31 = New System.Windows.Forms.ComboBox()
        Me.btn_house_search = New System.Windows.Forms.Button()
        Me.txt_common_id_1 = New SybeRio.LimitTextBox()
        Me.txt_house_zip_top_1 = New SybeRio.LimitTextBox()
        Me.txt_house_building_area_1 = New SybeRio.LimitTextBox()
        Me.txt_house_land_area_1 = New SybeRio.LimitTextBox()
        Me.txt_house_parking_1 = New SybeRio.LimitTextBox()
        Me.txt_house_fax_top_1 = New SybeRio.LimitTextBox()
        Me.txt_house_phone_top_1 = New SybeRio.LimitTextBox()
        Me.cmb_house_build_years_1 = New System.Windows.Forms.ComboBox()
        Me.cmb_house_building_unit_1 = New System.Windows.Forms.ComboBox()
        Me.cmb_house_land_unit_1 = New System.Windows.Forms.ComboBox()
        Me.cmb_house_layout_1 = New System.Windows.Forms.ComboBox()
        Me.cmb_house_building_structure_1 = New System.Windows.Forms.ComboBox()
        Me.cmb_house_maker_1 = New System.Windows.Forms.ComboBox()
        Me.cmb_house_building_type_1 = New System.Windows.Forms.ComboBox()
        Me.cmb_house_Possession_1 = New System.Windows.Forms.ComboBox()
        Me.txt_house_address2_1 = New System.Windows.Forms.TextBox()
        Me.txt_house_address1_1 = New System.Windows.Forms.TextBox()
        Me.txt_house_name_1 = New System.Windows.Forms.TextBox()
        Me.cmb_House_Condition1 = New System.Windows.Forms.ComboBox()
        Me.cmb_House1 = New System.Windows.Forms.ComboBox()
        Me.chk_House1 = New System.Windows.Forms.CheckBox()
        Me.grp_diagnosis = New System.Windows.Forms.GroupBox()
        Me.cmb_Condition62 = New System.Windows.Forms.ComboBox()
        Me.cmb_Condition61 = New System.Windows.Forms.ComboBox()
        Me.cmb_day_62 = New System.Windows.Forms.ComboBox()
        Me.cmb_month_62 = New System.Windows.Forms.ComboBox()
        Me.cmb_year_62 = New System.Windows.Forms.ComboBox()
        Me.txt_diagnosis_birthday_1 = New System.Windows.Forms.TextBox()
        Me.btn_diagnosis_1 = New System.Windows.Forms.Button()
        Me.cmb_day_61 = New System.Windows.Forms.ComboBox()
        Me.cmb_month_61 = New System.Windows.Forms.ComboBox()
        Me.cmb_year_61 = New System.Windows.Forms.ComboBox()
        Me.btn_diagnosis_search = New System.Windows.Forms.Button()
        Me.lbl_diagnosis_day_1 = New System.Windows.Forms.Label()
        Me.lbl_diagnosis_month_1 = New System.Windows.Forms.Label()
        Me.lbl_diagnosis_year_1 = New System.Windows.Forms.Label()
        Me.cmb_diagnosis_day_1 = New System.Windows.Forms.ComboBox()
        Me.cmb_diagnosis_month_1 = New System.Windows.Forms.ComboBox()
        Me.cmb_diagnosis_year_1 = New System.Windows.Forms.ComboBox()
        Me.cmb_diagnosis_div2_1 = New System.Windows.Forms.ComboBox()
        Me.cmb_diagnosis_div1_1 = New System.Windows.Forms.ComboBox()
        Me.cmb_diagnosis_person_1 = New System.Windows.Forms.ComboBox()
        Me.cmb_diagnosis_Condition1 = New System.Windows.Forms.ComboBox()
        Me.cmb_diagnosis1 = New System.Windows.Forms.ComboBox()
        Me.chk_diagnosis1 = New System.Windows.Forms.CheckBox()
        Me.grp_construction = New System.Windows.Forms.GroupBox()
        Me.txt_order_money_52 = New SybeRio.LimitTextBox()
        Me.txt_order_money_51 = New SybeRio.LimitTextBox()
        Me.txt_Construction_order_money_1 = New SybeRio.LimitTextBox()
        Me.cmb_Condition52 = New System.Windows.Forms.ComboBox()
        Me.cmb_Condition51 = New System.Windows.Forms.ComboBox()
        Me.cmb_day_52 = New System.Windows.Forms.ComboBox()
        Me.cmb_month_52 = New System.Windows.Forms.ComboBox()
        Me.cmb_year_52 = New System.Windows.Forms.ComboBox()
        Me.txt_Construction_birthday_1 = New System.Windows.Forms.TextBox()
        Me.btn_Construction_1 = New System.Windows.Forms.Button()
        Me.cmb_day_51 = New System.Windows.Forms.ComboBox()
        Me.cmb_month_51 = New System.Windows.Forms.ComboBox()
        Me.cmb_year_51 = New System.Windows.Forms.ComboBox()
        Me.btn_construction_search = New System.Windows.Forms.Button()
        Me.cmb_construction_form_1 = New System.Windows.Forms.ComboBox()
        Me.cmb_delivery_month_1 = New System.Windows.Forms.ComboBox()
        Me.lbl_delivery_day_1 = New System.Windows.Forms.Label()
        Me.lbl_delivery_month_1 = New System.Windows.Forms.Label()
        Me.lbl_delivery_year_1 = New System.Windows.Forms.Label()
        Me.cmb_delivery_day_1 = New System.Windows.Forms.ComboBox()
        Me.cmb_delivery_year_1 = New System.Windows.Forms.ComboBox()
        Me.cmb_contract_month_1 = New System.Windows.Forms.ComboBox()
        Me.cmb_uke_tanto_1 = New System.Windows.Forms.ComboBox()
        Me.cmb_eigyo_tanto_1 = New System.Windows.Forms.ComboBox()
        Me.cmb_status_1 = New System.Windows.Forms.ComboBox()
        Me.cmb_estimator_1 = New System.Windows.Forms.ComboBox()
        Me.txt_contract_money_1 = New SybeRio.LimitTextBox()
        Me.txt_estimated_money_1 = New SybeRio.LimitTextBox()
        Me.lbl_contract_day_1 = New System.Windows.Forms.Label()
        Me.lbl_contract_month_1 = New System.Windows.Forms.Label()
        Me.lbl_contract_year_1 = New System.Windows.Forms.Label()
        Me.cmb_contract_day_1 = New System.Windows.Forms.ComboBox()
        Me.cmb_contract_year_1 = New System.Windows.Forms.ComboBox()
        Me.txt_construction_name_1 = New System.Windows.Forms.TextBox()
        Me.cmb_construction_Condition1 = New System.Windows.Forms.ComboBox()
        Me.cmb_construction1 = New System.Windows.Forms.ComboBox()
        Me.chk_construction1 = New System.Windows.Forms.CheckBox()
        Me.grp_appliance = New System.Windows.Forms.GroupBox()
        Me.btn_appliance_search = New System.Windows.Forms.Button()
        Me.txt_appliance_construction_name_1 = New System.Windows.Forms.TextBox()
        Me.txt_appliance_article_num_1 = New System.Windows.Forms.TextBox()
        Me.cmb_appliance_maker_1 = New System.Windows.Forms.ComboBox()
        Me.cmb_appliance_appliance_1 = New System.Windows.Forms.ComboBox()
        Me.cmb_appliance_part_1 = New System.Windows.Forms.ComboBox()
        Me.cmb_appliance_Condition1 = New System.Windows.Forms.ComboBox()
        Me.cmb_appliance1 = New System.Windows.Forms.ComboBox()
        Me.chk_appliance1 = New System.Windows.Forms.CheckBox()
        Me.grp_subcontractor = New System.Windows.Forms.GroupBox()
        Me.btn_subcontractor_search = New System.Windows.Forms.Button()
        Me.cmb_subcontractor_trader_1 = New System.Windows.Forms.ComboBox()
        Me.txt_subcontractor_construction_1 = New System.Windows.Forms.TextBox()
        Me.txt_subcontractor_phone_top_1 = New SybeRio.LimitTextBox()
        Me.cmb_subcontractor_gyousyu_1 = New System.Windows.Forms.ComboBox()
        Me.txt_subcontractor_person_1 = New System.Windows.Forms.TextBox()
        Me.cmb_subcontractor_Condition1 = New System.Windows.Forms.ComboBox()
        Me.cmb_subcontractor1 = New System.Windows.Forms.ComboBox()
        Me.chk_subcontractor1 = New System.Windows.Forms.CheckBox()
        Me.btn_Search_Or = New System.Windows.Forms.Button()
        Me.grp_pet = New System.Windows.Forms.GroupBox()
        Me.btn_pet_search_2 = New System.Windows.Forms.Button()
        Me.btn_pet_search = New System.Windows.Forms.Button()
        Me.txt_pet_memo_1 = New System.Windows.Forms.TextBox()
        Me.txt_pet_kind_1 = New System.Windows.Forms.TextBox()
        Me.lbl_pet_cond = New System.Windows.Forms.Label()
        Me.cmb_Pet_Condition2 = New System.Windows.Forms.ComboBox()
        Me.cmb_Pet_Condition1 = New System.Windows.Forms.ComboBox()
        Me.cmb_pet1 = New System.Windows.Forms.ComboBox()
        Me.chk_pet2 = New System.Windows.Forms.CheckBox()
        Me.chk_pet1 = New System.Windows.Forms.CheckBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.TabControl1 = New System.Windows.Forms.TabControl()
        Me.tp_search_condition = New System.Windows.Forms.TabPage()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.tp_search_history = New System.Windows.Forms.TabPage()
        Me.btn_delete_his = New System.Windows.Forms.Button()
        Me.dg_history = New System.Windows.Forms.DataGridView()
        Me.col_search = New System.Windows.Forms.DataGridViewButtonColumn()
        Me.col_delete = New System.Windows.Forms.DataGridViewButtonColumn()
        Me.col_search_condition_jp = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.col_save_date_time = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.col_search_no = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.col_search_sub_no = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.col_search_condition_en = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.col_not_flag = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.lbl_rc_count = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.btn_to_view = New System.Windows.Forms.Button()
        Me.chk_reg_condition = New System.Windows.Forms.CheckBox()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.pic_rogo = New System.Windows.Forms.PictureBox()
        Me.Button2 = New System.Windows.Forms.Button()
        Me.grp_customer.SuspendLayout()
        Me.grp_family.SuspendLayout()
        Me.grp_introducer.SuspendLayout()
        Me.grp_history.SuspendLayout()
        Me.grp_house.SuspendLayout()
        Me.grp_diagnosis.SuspendLayout()
        Me.grp_construction.SuspendLayout()
        Me.grp_appliance.SuspendLayout()
        Me.grp_subcontractor.SuspendLayout()
        Me.grp_pet.SuspendLayout()
        Me.TabControl1.SuspendLayout()
        Me.tp_search_condition.SuspendLayout()
        Me.tp_search_history.SuspendLayout()
        CType(Me.dg_history, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        CType(Me.pic_rogo, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'btn_Add_Condition
        '
        Me.btn_Add_Condition.BackColor = System.Drawing.Color.Gainsboro
        Me.btn_Add_Condition.Location = New System.Drawing.Point(211, 6)
        Me.btn_Add_Condition.Name = "btn_Add_Condition"
        Me.btn_Add_Condition.Size = New System.Drawing.Size(128, 34)
        Me.btn_Add_Condition.TabIndex = 6
        Me.btn_Add_Condition.Text = "検索条件に追加する"
        Me.btn_Add_Condition.UseVisualStyleBackColor = False
        Me.btn_Add_Condition.Visible = False
        '
        'btn_clear_condition
        '
        Me.btn_clear_condition.BackColor = System.Drawing.Color.Gainsboro
        Me.btn_clear_condition.Enabled = False
        Me.btn_clear_condition.Location = New System.Drawing.Point(659, 512)
        Me.btn_clear_condition.Name = "btn_clear_condition"
        Me.btn_clear_condition.Size = New System.Drawing.Size(284, 34)
        Me.btn_clear_condition.TabIndex = 7
        Me.btn_clear_condition.Text = "検索条件をクリアする"
        Me.btn_clear_condition.UseVisualStyleBackColor = False
        '
        'btn_Search
        '
        Me.btn_Search.BackColor = System.Drawing.Color.Gainsboro
        Me.btn_Search.Location = New System.Drawing.Point(51, 78)
        Me.btn_Search.Name = "btn_Search"
        Me.btn_Search.Size = New System.Drawing.Size(230, 36)
        Me.btn_Search.TabIndex = 8
        Me.btn_Search.Text = "すべての条件を満たして検索  (and)"
        Me.btn_Search.UseVisualStyleBackColor = False
        '
        'grp_customer
        '
        Me.grp_customer.BackColor = System.Drawing.Color.FromArgb(CType(CType(130, Byte), Integer), CType(CType(195, Byte), Integer), CType(CType(240, Byte), Integer))
        Me.grp_customer.Controls.Add(Me.txt_order_money_2)
        Me.grp_customer.Controls.Add(Me.txt_order_money_1)
        Me.grp_customer.Controls.Add(Me.cmb_Condition2)
        Me.grp_customer.Controls.Add(Me.cmb_Condition1)
        Me.grp_customer.Controls.Add(Me.cmb_day_2)
        Me.grp_customer.Controls.Add(Me.cmb_month_2)
        Me.grp_customer.Controls.Add(Me.cmb_year_2)
        Me.grp_customer.Controls.Add(Me.txt_Common_birthday_1)
        Me.grp_customer.Controls.Add(Me.btn_common_1)
        Me.grp_customer.Controls.Add(Me.btn_customer_search)
        Me.grp_customer.Controls.Add(Me.cmb_attribute2_1)
        Me.grp_customer.Controls.Add(Me.cmb_attribute1_1)
        Me.grp_customer.Controls.Add(Me.txt_salesman_name_1)
        Me.grp_customer.Controls.Add(Me.txt_Common_order_money_1)
        Me.grp_customer.Controls.Add(Me.txt_recognition_1)
        Me.grp_customer.Controls.Add(Me.cmb_attribute_1)
        Me.grp_customer.Controls.Add(Me.cmb_customer_rank_1)
        Me.grp_customer.Controls.Add(Me.lbl_day_1)
        Me.grp_customer.Controls.Add(Me.lbl_month_1)
        Me.grp_customer.Controls.Add(Me.cmb_Common1)
        Me.grp_customer.Controls.Add(Me.lbl_year_1)
        Me.grp_customer.Controls.Add(Me.cmb_day_1)
        Me.grp_customer.Controls.Add(Me.cmb_month_1)
        Me.grp_customer.Controls.Add(Me.cmb_year_1)
        Me.grp_customer.Controls.Add(Me.cmb_sex_1)
        Me.grp_customer.Controls.Add(Me.cmb_kind_1)
        Me.grp_customer.Controls.Add(Me.cmb_Common_Condition1)
        Me.grp_customer.Controls.Add(Me.txt_Common_mail_top_1)
        Me.grp_customer.Controls.Add(Me.txt_Common_name_1)
        Me.grp_customer.Controls.Add(Me.chk_Common1)
        Me.grp_customer.Controls.Add(Me.txt_Common_name_kana_1)
        Me.grp_customer.Controls.Add(Me.txt_Common_zip_code_top_1)
        Me.grp_customer.Controls.Add(Me.txt_Common_fax_top_1)
        Me.grp_customer.Controls.Add(Me.txt_Common_address1_1)
        Me.grp_customer.Controls.Add(Me.txt_Common_address2_1)
        Me.grp_customer.Controls.Add(Me.txt_Common_mobile_top_1)
        Me.grp_customer.Controls.Add(Me.txt_Common_phone_top_1)
        Me.grp_customer.Location = New System.Drawing.Point(8, 54)
        Me.grp_customer.Name = "grp_customer"
        Me.grp_customer.Size = New System.Drawing.Size(453, 42)
        Me.grp_customer.TabIndex = 9
        Me.grp_customer.TabStop = False
        Me.grp_customer.Text = "顧客基本情報"
        '
        'txt_order_money_2
        '
        Me.txt_order_money_2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt_order_money_2.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txt_order_money_2.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txt_order_money_2.LmitType = SybeRio.LimitTextBox.num_LmitType.DECIMAL_NUM
        Me.txt_order_money_2.Location = New System.Drawing.Point(202, 178)
        Me.txt_order_money_2.MaxLength = 8
        Me.txt_order_money_2.Name = "txt_order_money_2"
        Me.txt_order_money_2.ReadOnly = True
        Me.txt_order_money_2.Size = New System.Drawing.Size(145, 19)
        Me.txt_order_money_2.TabIndex = 292
        Me.txt_order_money_2.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txt_order_money_1
        '
        Me.txt_order_money_1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt_order_money_1.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txt_order_money_1.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txt_order_money_1.LmitType = SybeRio.LimitTextBox.num_LmitType.DECIMAL_NUM
        Me.txt_order_money_1.Location = New System.Drawing.Point(202, 156)
        Me.txt_order_money_1.MaxLength = 8
        Me.txt_order_money_1.Name = "txt_order_money_1"
        Me.txt_order_money_1.ReadOnly = True
        Me.txt_order_money_1.Size = New System.Drawing.Size(145, 19)
        Me.txt_order_money_1.TabIndex = 291
        Me.txt_order_money_1.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'cmb_Condition2
        '
        Me.cmb_Condition2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmb_Condition2.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cmb_Condition2.Items.AddRange(New Object() {"に等しい", "に等しくない", "以前", "以降"})
        Me.cmb_Condition2.Location = New System.Drawing.Point(356, 156)
        Me.cmb_Condition2.Name = "cmb_Condition2"
        Me.cmb_Condition2.Size = New System.Drawing.Size(84, 20)
        Me.cmb_Condition2.TabIndex = 290
        '
        'cmb_Condition1
        '
        Me.cmb_Condition1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmb_Condition1.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cmb_Condition1.Items.AddRange(New Object() {"に等しい", "に等しくない", "以前", "以降"})
        Me.cmb_Condition1.Location = New System.Drawing.Point(356, 134)
        Me.cmb_Condition1.Name = "cmb_Condition1"
        Me.cmb_Condition1.Size = New System.Drawing.Size(84, 20)
        Me.cmb_Condition1.TabIndex = 289
        '
        'cmb_day_2
        '
        Me.cmb_day_2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmb_day_2.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cmb_day_2.Items.AddRange(New Object() {"", "01", "02", "03", "04", "05", "06", "07", "08", "09", "10", "11", "12", "13", "14", "15", "16", "17", "18", "19", "20", "21", "22", "23", "24", "25", "26", "27", "28", "29", "30", "31"})
        Me.cmb_day_2.Location = New System.Drawing.Point(298, 134)
        Me.cmb_day_2.Name = "cmb_day_2"
        Me.cmb_day_2.Size = New System.Drawing.Size(35, 20)
        Me.cmb_day_2.TabIndex = 285
        '
        'cmb_month_2
        '
        Me.cmb_month_2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmb_month_2.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cmb_month_2.Items.AddRange(New Object() {"", "01", "02", "03", "04", "05", "06", "07", "08", "09", "10", "11", "12"})
        Me.cmb_month_2.Location = New System.Drawing.Point(255, 134)
        Me.cmb_month_2.Name = "cmb_month_2"
        Me.cmb_month_2.Size = New System.Drawing.Size(38, 20)
        Me.cmb_month_2.TabIndex = 284
        '
        'cmb_year_2
        '
        Me.cmb_year_2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmb_year_2.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cmb_year_2.Items.AddRange(New Object() {"", "1900", "1901", "1902", "1903", "1904", "1905", "1906", "1907", "1908", "1909", "1910", "1911", "1912", "1913", "1914", "1915", "1916", "1917", "1918", "1919", "1920", "1921", "1922", "1923", "1924", "1925", "1926", "1927", "1928", "1929", "1930", "1931", "1932", "1933", "1934", "1935", "1936", "1937", "1938", "1939", "1940", "1941", "1942", "1943", "1944", "1945", "1946", "1947", "1948", "1949", "1950", "1951", "1952", "1953", "1954", "1955", "1956", "1957", "1958", "1959", "1960", "1961", "1962", "1963", "1964", "1965", "1966", "1967", "1968", "1969", "1970", "1971", "1972", "1973", "1974", "1975", "1976", "1977", "1978", "1979", "1980", "1981", "1982", "1983", "1984", "1985", "1986", "1987", "1988", "1989", "1990", "1991", "1992", "1993", "1994", "1995", "1996", "1997", "1998", "1999", "2000", "2001", "2002", "2003", "2004", "2005", "2006", "2007"})
        Me.cmb_year_2.Location = New System.Drawing.Point(201, 134)
        Me.cmb_year_2.Name = "cmb_year_2"
        Me.cmb_year_2.Size = New System.Drawing.Size(51, 20)
        Me.cmb_year_2.TabIndex = 283
        '
        'txt_Common_birthday_1
        '
        Me.txt_Common_birthday_1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt_Common_birthday_1.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txt_Common_birthday_1.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.txt_Common_birthday_1.Location = New System.Drawing.Point(245, 69)
        Me.txt_Common_birthday_1.MaxLength = 40
        Me.txt_Common_birthday_1.Name = "txt_Common_birthday_1"
        Me.txt_Common_birthday_1.ReadOnly = True
        Me.txt_Common_birthday_1.Size = New System.Drawing.Size(208, 19)
        Me.txt_Common_birthday_1.TabIndex = 282
        Me.txt_Common_birthday_1.Visible = False
        '
        'btn_common_1
        '
        Me.btn_common_1.Location = New System.Drawing.Point(383, 46)
        Me.btn_common_1.Name = "btn_common_1"
        Me.btn_common_1.Size = New System.Drawing.Size(61, 24)
        Me.btn_common_1.TabIndex = 281
        Me.btn_common_1.Text = "日付指定"
        Me.btn_common_1.UseVisualStyleBackColor = True
        Me.btn_common_1.Visible = False
        '
        'btn_customer_search
        '
        Me.btn_customer_search.Enabled = False
        Me.btn_customer_search.Location = New System.Drawing.Point(395, 12)
        Me.btn_customer_search.Name = "btn_customer_search"
        Me.btn_customer_search.Size = New System.Drawing.Size(52, 24)
        Me.btn_customer_search.TabIndex = 279
        Me.btn_customer_search.Text = "検索"
        Me.btn_customer_search.UseVisualStyleBackColor = True
        '
        'cmb_attribute2_1
        '
        Me.cmb_attribute2_1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmb_attribute2_1.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cmb_attribute2_1.Items.AddRange(New Object() {"", "○"})
        Me.cmb_attribute2_1.Location = New System.Drawing.Point(19, 464)
        Me.cmb_attribute2_1.Name = "cmb_attribute2_1"
        Me.cmb_attribute2_1.Size = New System.Drawing.Size(75, 20)
        Me.cmb_attribute2_1.TabIndex = 278
        Me.cmb_attribute2_1.Visible = False
        '
        'cmb_attribute1_1
        '
        Me.cmb_attribute1_1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmb_attribute1_1.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cmb_attribute1_1.Items.AddRange(New Object() {"", "○"})
        Me.cmb_attribute1_1.Location = New System.Drawing.Point(18, 441)
        Me.cmb_attribute1_1.Name = "cmb_attribute1_1"
        Me.cmb_attribute1_1.Size = New System.Drawing.Size(75, 20)
        Me.cmb_attribute1_1.TabIndex = 275
        Me.cmb_attribute1_1.Visible = False
        '
        'txt_salesman_name_1
        '
        Me.txt_salesman_name_1.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txt_salesman_name_1.FormattingEnabled = True
        Me.txt_salesman_name_1.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.txt_salesman_name_1.Location = New System.Drawing.Point(18, 379)
        Me.txt_salesman_name_1.Name = "txt_salesman_name_1"
        Me.txt_salesman_name_1.Size = New System.Drawing.Size(177, 20)
        Me.txt_salesman_name_1.TabIndex = 272
        '
        'txt_Common_order_money_1
        '
        Me.txt_Common_order_money_1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt_Common_order_money_1.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txt_Common_order_money_1.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txt_Common_order_money_1.LmitType = SybeRio.LimitTextBox.num_LmitType.DECIMAL_NUM
        Me.txt_Common_order_money_1.Location = New System.Drawing.Point(245, 90)
        Me.txt_Common_order_money_1.MaxLength = 8
        Me.txt_Common_order_money_1.Name = "txt_Common_order_money_1"
        Me.txt_Common_order_money_1.ReadOnly = True
        Me.txt_Common_order_money_1.Size = New System.Drawing.Size(202, 19)
        Me.txt_Common_order_money_1.TabIndex = 269
        Me.txt_Common_order_money_1.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txt_recognition_1
        '
        Me.txt_recognition_1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt_recognition_1.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txt_recognition_1.Location = New System.Drawing.Point(18, 400)
        Me.txt_recognition_1.MaxLength = 25
        Me.txt_recognition_1.Name = "txt_recognition_1"
        Me.txt_recognition_1.Size = New System.Drawing.Size(176, 19)
        Me.txt_recognition_1.TabIndex = 266
        '
        'cmb_attribute_1
        '
        Me.cmb_attribute_1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmb_attribute_1.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cmb_attribute_1.Items.AddRange(New Object() {"", "○"})
        Me.cmb_attribute_1.Location = New System.Drawing.Point(18, 354)
        Me.cmb_attribute_1.Name = "cmb_attribute_1"
        Me.cmb_attribute_1.Size = New System.Drawing.Size(75, 20)
        Me.cmb_attribute_1.TabIndex = 260
        Me.cmb_attribute_1.Visible = False
        '
        'cmb_customer_rank_1
        '
        Me.cmb_customer_rank_1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmb_customer_rank_1.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cmb_customer_rank_1.Location = New System.Drawing.Point(18, 328)
        Me.cmb_customer_rank_1.Name = "cmb_customer_rank_1"
        Me.cmb_customer_rank_1.Size = New System.Drawing.Size(75, 20)
        Me.cmb_customer_rank_1.TabIndex = 257
        Me.cmb_customer_rank_1.Visible = False
        '
        'lbl_day_1
        '
        Me.lbl_day_1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_day_1.Location = New System.Drawing.Point(360, 113)
        Me.lbl_day_1.Name = "lbl_day_1"
        Me.lbl_day_1.Size = New System.Drawing.Size(16, 20)
        Me.lbl_day_1.TabIndex = 190
        Me.lbl_day_1.Text = "日"
        Me.lbl_day_1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lbl_day_1.Visible = False
        '
        'lbl_month_1
        '
        Me.lbl_month_1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_month_1.Location = New System.Drawing.Point(307, 113)
        Me.lbl_month_1.Name = "lbl_month_1"
        Me.lbl_month_1.Size = New System.Drawing.Size(16, 20)
        Me.lbl_month_1.TabIndex = 189
        Me.lbl_month_1.Text = "月"
        Me.lbl_month_1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lbl_month_1.Visible = False
        '
        'cmb_Common1
        '
        Me.cmb_Common1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmb_Common1.Enabled = False
        Me.cmb_Common1.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cmb_Common1.Items.AddRange(New Object() {"氏名", "カナ", "郵便番号", "お客様住所", "マンション名など", "電話番号1", "電話番号2", "FAX", "メールアドレス", "生年月日", "性別", "個人法人種別", "ランク", "担当者", "顧客認識番号", "受注金額累計"})
        Me.cmb_Common1.Location = New System.Drawing.Point(20, 15)
        Me.cmb_Common1.Name = "cmb_Common1"
        Me.cmb_Common1.Size = New System.Drawing.Size(105, 20)
        Me.cmb_Common1.TabIndex = 20
        '
        'lbl_year_1
        '
        Me.lbl_year_1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_year_1.Location = New System.Drawing.Point(252, 113)
        Me.lbl_year_1.Name = "lbl_year_1"
        Me.lbl_year_1.Size = New System.Drawing.Size(16, 20)
        Me.lbl_year_1.TabIndex = 188
        Me.lbl_year_1.Text = "年"
        Me.lbl_year_1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lbl_year_1.Visible = False
        '
        'cmb_day_1
        '
        Me.cmb_day_1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmb_day_1.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cmb_day_1.Items.AddRange(New Object() {"", "01", "02", "03", "04", "05", "06", "07", "08", "09", "10", "11", "12", "13", "14", "15", "16", "17", "18", "19", "20", "21", "22", "23", "24", "25", "26", "27", "28", "29", "30", "31"})
        Me.cmb_day_1.Location = New System.Drawing.Point(324, 113)
        Me.cmb_day_1.Name = "cmb_day_1"
        Me.cmb_day_1.Size = New System.Drawing.Size(35, 20)
        Me.cmb_day_1.TabIndex = 183
        '
        'cmb_month_1
        '
        Me.cmb_month_1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmb_month_1.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cmb_month_1.Items.AddRange(New Object() {"", "01", "02", "03", "04", "05", "06", "07", "08", "09", "10", "11", "12"})
        Me.cmb_month_1.Location = New System.Drawing.Point(268, 113)
        Me.cmb_month_1.Name = "cmb_month_1"
        Me.cmb_month_1.Size = New System.Drawing.Size(38, 20)
        Me.cmb_month_1.TabIndex = 182
        '
        'cmb_year_1
        '
        Me.cmb_year_1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmb_year_1.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cmb_year_1.Items.AddRange(New Object() {"", "1900", "1901", "1902", "1903", "1904", "1905", "1906", "1907", "1908", "1909", "1910", "1911", "1912", "1913", "1914", "1915", "1916", "1917", "1918", "1919", "1920", "1921", "1922", "1923", "1924", "1925", "1926", "1927", "1928", "1929", "1930", "1931", "1932", "1933", "1934", "1935", "1936", "1937", "1938", "1939", "1940", "1941", "1942", "1943", "1944", "1945", "1946", "1947", "1948", "1949", "1950", "1951", "1952", "1953", "1954", "1955", "1956", "1957", "1958", "1959", "1960", "1961", "1962", "1963", "1964", "1965", "1966", "1967", "1968", "1969", "1970", "1971", "1972", "1973", "1974", "1975", "1976", "1977", "1978", "1979", "1980", "1981", "1982", "1983", "1984", "1985", "1986", "1987", "1988", "1989", "1990", "1991", "1992", "1993", "1994", "1995", "1996", "1997", "1998", "1999", "2000", "2001", "2002", "2003", "2004", "2005", "2006", "2007"})
        Me.cmb_year_1.Location = New System.Drawing.Point(201, 113)
        Me.cmb_year_1.Name = "cmb_year_1"
        Me.cmb_year_1.Size = New System.Drawing.Size(51, 20)
        Me.cmb_year_1.TabIndex = 181
        '
        'cmb_sex_1
        '
        Me.cmb_sex_1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmb_sex_1.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cmb_sex_1.Items.AddRange(New Object() {"男", "女"})
        Me.cmb_sex_1.Location = New System.Drawing.Point(19, 279)
        Me.cmb_sex_1.Name = "cmb_sex_1"
        Me.cmb_sex_1.Size = New System.Drawing.Size(75, 20)
        Me.cmb_sex_1.TabIndex = 184
        Me.cmb_sex_1.Visible = False
        '
        'cmb_kind_1
        '
        Me.cmb_kind_1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmb_kind_1.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cmb_kind_1.Items.AddRange(New Object() {"法人", "個人", "すべて"})
        Me.cmb_kind_1.Location = New System.Drawing.Point(19, 302)
        Me.cmb_kind_1.Name = "cmb_kind_1"
        Me.cmb_kind_1.Size = New System.Drawing.Size(75, 20)
        Me.cmb_kind_1.TabIndex = 185
        Me.cmb_kind_1.Visible = False
        '
        'cmb_Common_Condition1
        '
        Me.cmb_Common_Condition1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmb_Common_Condition1.Enabled = False
        Me.cmb_Common_Condition1.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cmb_Common_Condition1.Items.AddRange(New Object() {"を含む", "を含まない", "に等しい", "に等しくない", "以上", "以下"})
        Me.cmb_Common_Condition1.Location = New System.Drawing.Point(306, 14)
        Me.cmb_Common_Condition1.Name = "cmb_Common_Condition1"
        Me.cmb_Common_Condition1.Size = New System.Drawing.Size(84, 20)
        Me.cmb_Common_Condition1.TabIndex = 6
        '
        'txt_Common_mail_top_1
        '
        Me.txt_Common_mail_top_1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt_Common_mail_top_1.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txt_Common_mail_top_1.ImeMode = System.Windows.Forms.ImeMode.Alpha
        Me.txt_Common_mail_top_1.LmitType = SybeRio.LimitTextBox.num_LmitType.MAIL_NO_SPAR
        Me.txt_Common_mail_top_1.Location = New System.Drawing.Point(19, 231)
        Me.txt_Common_mail_top_1.MaxLength = 101
        Me.txt_Common_mail_top_1.Name = "txt_Common_mail_top_1"
        Me.txt_Common_mail_top_1.Size = New System.Drawing.Size(176, 19)
        Me.txt_Common_mail_top_1.TabIndex = 178
        Me.txt_Common_mail_top_1.Visible = False
        '
        'txt_Common_name_1
        '
        Me.txt_Common_name_1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt_Common_name_1.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txt_Common_name_1.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.txt_Common_name_1.Location = New System.Drawing.Point(19, 43)
        Me.txt_Common_name_1.MaxLength = 40
        Me.txt_Common_name_1.Name = "txt_Common_name_1"
        Me.txt_Common_name_1.Size = New System.Drawing.Size(176, 19)
        Me.txt_Common_name_1.TabIndex = 16
        Me.txt_Common_name_1.Visible = False
        '
        'chk_Common1
        '
        Me.chk_Common1.Location = New System.Drawing.Point(4, 15)
        Me.chk_Common1.Name = "chk_Common1"
        Me.chk_Common1.Size = New System.Drawing.Size(16, 21)
        Me.chk_Common1.TabIndex = 0
        Me.chk_Common1.Visible = False
        '
        'txt_Common_name_kana_1
        '
        Me.txt_Common_name_kana_1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt_Common_name_kana_1.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txt_Common_name_kana_1.ImeMode = System.Windows.Forms.ImeMode.Katakana
        Me.txt_Common_name_kana_1.LmitType = SybeRio.LimitTextBox.num_LmitType.ZENKAKU_KANA
        Me.txt_Common_name_kana_1.Location = New System.Drawing.Point(19, 64)
        Me.txt_Common_name_kana_1.MaxLength = 40
        Me.txt_Common_name_kana_1.Name = "txt_Common_name_kana_1"
        Me.txt_Common_name_kana_1.Size = New System.Drawing.Size(176, 19)
        Me.txt_Common_name_kana_1.TabIndex = 21
        Me.txt_Common_name_kana_1.Visible = False
        '
        'txt_Common_zip_code_top_1
        '
        Me.txt_Common_zip_code_top_1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt_Common_zip_code_top_1.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txt_Common_zip_code_top_1.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txt_Common_zip_code_top_1.LmitType = SybeRio.LimitTextBox.num_LmitType.ZIP
        Me.txt_Common_zip_code_top_1.Location = New System.Drawing.Point(19, 86)
        Me.txt_Common_zip_code_top_1.MaxLength = 8
        Me.txt_Common_zip_code_top_1.Name = "txt_Common_zip_code_top_1"
        Me.txt_Common_zip_code_top_1.Size = New System.Drawing.Size(176, 19)
        Me.txt_Common_zip_code_top_1.TabIndex = 22
        Me.txt_Common_zip_code_top_1.Visible = False
        '
        'txt_Common_fax_top_1
        '
        Me.txt_Common_fax_top_1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt_Common_fax_top_1.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txt_Common_fax_top_1.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txt_Common_fax_top_1.LmitType = SybeRio.LimitTextBox.num_LmitType.FAX
        Me.txt_Common_fax_top_1.Location = New System.Drawing.Point(19, 206)
        Me.txt_Common_fax_top_1.MaxLength = 15
        Me.txt_Common_fax_top_1.Name = "txt_Common_fax_top_1"
        Me.txt_Common_fax_top_1.Size = New System.Drawing.Size(176, 19)
        Me.txt_Common_fax_top_1.TabIndex = 173
        Me.txt_Common_fax_top_1.Visible = False
        '
        'txt_Common_address1_1
        '
        Me.txt_Common_address1_1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt_Common_address1_1.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txt_Common_address1_1.Location = New System.Drawing.Point(19, 109)
        Me.txt_Common_address1_1.MaxLength = 300
        Me.txt_Common_address1_1.Name = "txt_Common_address1_1"
        Me.txt_Common_address1_1.Size = New System.Drawing.Size(176, 19)
        Me.txt_Common_address1_1.TabIndex = 24
        Me.txt_Common_address1_1.Visible = False
        '
        'txt_Common_address2_1
        '
        Me.txt_Common_address2_1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt_Common_address2_1.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txt_Common_address2_1.Location = New System.Drawing.Point(19, 132)
        Me.txt_Common_address2_1.MaxLength = 150
        Me.txt_Common_address2_1.Name = "txt_Common_address2_1"
        Me.txt_Common_address2_1.Size = New System.Drawing.Size(176, 19)
        Me.txt_Common_address2_1.TabIndex = 25
        Me.txt_Common_address2_1.Visible = False
        '
        'txt_Common_mobile_top_1
        '
        Me.txt_Common_mobile_top_1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt_Common_mobile_top_1.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txt_Common_mobile_top_1.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txt_Common_mobile_top_1.LmitType = SybeRio.LimitTextBox.num_LmitType.FAX
        Me.txt_Common_mobile_top_1.Location = New System.Drawing.Point(19, 182)
        Me.txt_Common_mobile_top_1.MaxLength = 15
        Me.txt_Common_mobile_top_1.Name = "txt_Common_mobile_top_1"
        Me.txt_Common_mobile_top_1.Size = New System.Drawing.Size(176, 19)
        Me.txt_Common_mobile_top_1.TabIndex = 168
        Me.txt_Common_mobile_top_1.Visible = False
        '
        'txt_Common_phone_top_1
        '
        Me.txt_Common_phone_top_1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt_Common_phone_top_1.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txt_Common_phone_top_1.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txt_Common_phone_top_1.LmitType = SybeRio.LimitTextBox.num_LmitType.PHONE
        Me.txt_Common_phone_top_1.Location = New System.Drawing.Point(19, 157)
        Me.txt_Common_phone_top_1.MaxLength = 15
        Me.txt_Common_phone_top_1.Name = "txt_Common_phone_top_1"
        Me.txt_Common_phone_top_1.Size = New System.Drawing.Size(176, 19)
        Me.txt_Common_phone_top_1.TabIndex = 162
        Me.txt_Common_phone_top_1.Visible = False
        '
        'grp_family
        '
        Me.grp_family.BackColor = System.Drawing.Color.FromArgb(CType(CType(130, Byte), Integer), CType(CType(195, Byte), Integer), CType(CType(240, Byte), Integer))
        Me.grp_family.Controls.Add(Me.btn_Family_1)
        Me.grp_family.Controls.Add(Me.txt_Family_birthday_1)
        Me.grp_family.Controls.Add(Me.cmb_Condition12)
        Me.grp_family.Controls.Add(Me.cmb_Condition11)
        Me.grp_family.Controls.Add(Me.cmb_day_12)
        Me.grp_family.Controls.Add(Me.cmb_month_12)
        Me.grp_family.Controls.Add(Me.cmb_year_12)
        Me.grp_family.Controls.Add(Me.cmb_day_11)
        Me.grp_family.Controls.Add(Me.cmb_month_11)
        Me.grp_family.Controls.Add(Me.cmb_year_11)
        Me.grp_family.Controls.Add(Me.btn_family_search)
        Me.grp_family.Controls.Add(Me.txt_Family_name_kana_1)
        Me.grp_family.Controls.Add(Me.cmb_Family_living_1)
        Me.grp_family.Controls.Add(Me.cmb_Family_sex_1)
        Me.grp_family.Controls.Add(Me.txt_Family_name_1)
        Me.grp_family.Controls.Add(Me.lbl_Family_birthday_day_1)
        Me.grp_family.Controls.Add(Me.cmb_Family_generation_1)
        Me.grp_family.Controls.Add(Me.lbl_Family_birthday_month_1)
        Me.grp_family.Controls.Add(Me.cmb_Family_relation_1)
        Me.grp_family.Controls.Add(Me.lbl_Family_birthday_year_1)
        Me.grp_family.Controls.Add(Me.cmb_Family_birthday_year_1)
        Me.grp_family.Controls.Add(Me.cmb_Family_birthday_day_1)
        Me.grp_family.Controls.Add(Me.cmb_Family_birthday_month_1)
        Me.grp_family.Controls.Add(Me.cmb_Family_Condition1)
        Me.grp_family.Controls.Add(Me.cmb_Family1)
        Me.grp_family.Controls.Add(Me.chk_Family1)
        Me.grp_family.Location = New System.Drawing.Point(8, 104)
        Me.grp_family.Name = "grp_family"
        Me.grp_family.Size = New System.Drawing.Size(453, 42)
        Me.grp_family.TabIndex = 10
        Me.grp_family.TabStop = False
        Me.grp_family.Text = "家族情報"
        '
        'btn_Family_1
        '
        Me.btn_Family_1.Location = New System.Drawing.Point(223, 117)
        Me.InitializeComponentPart2()
        Me.InitializeComponentPart3()
        Me.InitializeComponentPart4()
        Me.InitializeComponentPart5()

    End Sub
End Class
