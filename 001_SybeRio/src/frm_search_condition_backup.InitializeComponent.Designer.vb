Partial Class frm_search_condition_backup
    Inherits System.Windows.Forms.Form

    'メモ: 以下のプロシージャは Windows フォーム デザイナーで必要です。
    'Windows フォーム デザイナーを使用して変更できます。  
    'コード エディターを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.btn_Add_Condition = New System.Windows.Forms.Button
        Me.btn_Clear_Condition = New System.Windows.Forms.Button
        Me.btn_Search = New System.Windows.Forms.Button
        Me.grp_customer = New System.Windows.Forms.GroupBox
        Me.cmb_attribute2_3 = New System.Windows.Forms.ComboBox
        Me.cmb_attribute2_2 = New System.Windows.Forms.ComboBox
        Me.cmb_attribute2_1 = New System.Windows.Forms.ComboBox
        Me.cmb_attribute1_3 = New System.Windows.Forms.ComboBox
        Me.cmb_attribute1_2 = New System.Windows.Forms.ComboBox
        Me.cmb_attribute1_1 = New System.Windows.Forms.ComboBox
        Me.txt_salesman_name_3 = New System.Windows.Forms.ComboBox
        Me.txt_salesman_name_2 = New System.Windows.Forms.ComboBox
        Me.txt_salesman_name_1 = New System.Windows.Forms.ComboBox
        Me.txt_order_money_3 = New SybeRio.LimitTextBox
        Me.txt_order_money_2 = New SybeRio.LimitTextBox
        Me.txt_order_money_1 = New SybeRio.LimitTextBox
        Me.txt_recognition_3 = New System.Windows.Forms.TextBox
        Me.txt_recognition_2 = New System.Windows.Forms.TextBox
        Me.txt_recognition_1 = New System.Windows.Forms.TextBox
        Me.cmb_attribute_3 = New System.Windows.Forms.ComboBox
        Me.cmb_attribute_2 = New System.Windows.Forms.ComboBox
        Me.cmb_attribute_1 = New System.Windows.Forms.ComboBox
        Me.cmb_customer_rank_3 = New System.Windows.Forms.ComboBox
        Me.cmb_customer_rank_2 = New System.Windows.Forms.ComboBox
        Me.cmb_customer_rank_1 = New System.Windows.Forms.ComboBox
        Me.lbl_day_3 = New System.Windows.Forms.Label
        Me.lbl_month_3 = New System.Windows.Forms.Label
        Me.lbl_year_3 = New System.Windows.Forms.Label
        Me.cmb_day_3 = New System.Windows.Forms.ComboBox
        Me.cmb_month_3 = New System.Windows.Forms.ComboBox
        Me.cmb_year_3 = New System.Windows.Forms.ComboBox
        Me.cmb_sex_3 = New System.Windows.Forms.ComboBox
        Me.cmb_kind_3 = New System.Windows.Forms.ComboBox
        Me.txt_Common_mail_bottom_3 = New SybeRio.LimitTextBox
        Me.txt_Common_mail_top_3 = New SybeRio.LimitTextBox
        Me.lbl_Common_at_3 = New System.Windows.Forms.Label
        Me.txt_Common_name_3 = New System.Windows.Forms.TextBox
        Me.txt_Common_fax_bottom_3 = New SybeRio.LimitTextBox
        Me.txt_Common_name_kana_3 = New SybeRio.LimitTextBox
        Me.txt_Common_fax_middle_3 = New SybeRio.LimitTextBox
        Me.txt_Common_zip_code_top_3 = New SybeRio.LimitTextBox
        Me.txt_Common_fax_top_3 = New SybeRio.LimitTextBox
        Me.txt_Common_zip_code_bottom_3 = New SybeRio.LimitTextBox
        Me.lbl_Common_fax_hihun2_3 = New System.Windows.Forms.Label
        Me.lbl_Common_zip_code_hihun_3 = New System.Windows.Forms.Label
        Me.lbl_Common_fax_hihun1_3 = New System.Windows.Forms.Label
        Me.txt_Common_address1_3 = New System.Windows.Forms.TextBox
        Me.txt_Common_mobile_bottom_3 = New SybeRio.LimitTextBox
        Me.txt_Common_address2_3 = New System.Windows.Forms.TextBox
        Me.txt_Common_mobile_middle_3 = New SybeRio.LimitTextBox
        Me.txt_Common_phone_hihun1_3 = New System.Windows.Forms.Label
        Me.txt_Common_mobile_top_3 = New SybeRio.LimitTextBox
        Me.txt_Common_phone_hihun2_3 = New System.Windows.Forms.Label
        Me.lbl_Common_mobile_hihun2_3 = New System.Windows.Forms.Label
        Me.txt_Common_phone_top_3 = New SybeRio.LimitTextBox
        Me.lbl_Common_mobile_hihun1_3 = New System.Windows.Forms.Label
        Me.txt_Common_phone_middle_3 = New SybeRio.LimitTextBox
        Me.txt_Common_phone_bottom_3 = New SybeRio.LimitTextBox
        Me.lbl_day_2 = New System.Windows.Forms.Label
        Me.lbl_month_2 = New System.Windows.Forms.Label
        Me.lbl_year_2 = New System.Windows.Forms.Label
        Me.cmb_day_2 = New System.Windows.Forms.ComboBox
        Me.cmb_month_2 = New System.Windows.Forms.ComboBox
        Me.cmb_year_2 = New System.Windows.Forms.ComboBox
        Me.cmb_sex_2 = New System.Windows.Forms.ComboBox
        Me.cmb_kind_2 = New System.Windows.Forms.ComboBox
        Me.txt_Common_mail_bottom_2 = New SybeRio.LimitTextBox
        Me.txt_Common_mail_top_2 = New SybeRio.LimitTextBox
        Me.lbl_Common_at_2 = New System.Windows.Forms.Label
        Me.txt_Common_name_2 = New System.Windows.Forms.TextBox
        Me.txt_Common_fax_bottom_2 = New SybeRio.LimitTextBox
        Me.txt_Common_name_kana_2 = New SybeRio.LimitTextBox
        Me.txt_Common_fax_middle_2 = New SybeRio.LimitTextBox
        Me.txt_Common_zip_code_top_2 = New SybeRio.LimitTextBox
        Me.txt_Common_fax_top_2 = New SybeRio.LimitTextBox
        Me.txt_Common_zip_code_bottom_2 = New SybeRio.LimitTextBox
        Me.lbl_Common_fax_hihun2_2 = New System.Windows.Forms.Label
        Me.lbl_Common_zip_code_hihun_2 = New System.Windows.Forms.Label
        Me.lbl_Common_fax_hihun1_2 = New System.Windows.Forms.Label
        Me.txt_Common_address1_2 = New System.Windows.Forms.TextBox
        Me.txt_Common_mobile_bottom_2 = New SybeRio.LimitTextBox
        Me.txt_Common_address2_2 = New System.Windows.Forms.TextBox
        Me.txt_Common_mobile_middle_2 = New SybeRio.LimitTextBox
        Me.txt_Common_phone_hihun1_2 = New System.Windows.Forms.Label
        Me.txt_Common_mobile_top_2 = New SybeRio.LimitTextBox
        Me.txt_Common_phone_hihun2_2 = New System.Windows.Forms.Label
        Me.lbl_Common_mobile_hihun2_2 = New System.Windows.Forms.Label
        Me.txt_Common_phone_top_2 = New SybeRio.LimitTextBox
        Me.lbl_Common_mobile_hihun1_2 = New System.Windows.Forms.Label
        Me.txt_Common_phone_middle_2 = New SybeRio.LimitTextBox
        Me.txt_Common_phone_bottom_2 = New SybeRio.LimitTextBox
        Me.cmb_Common3 = New System.Windows.Forms.ComboBox
        Me.lbl_day_1 = New System.Windows.Forms.Label
        Me.cmb_Common2 = New System.Windows.Forms.ComboBox
        Me.lbl_month_1 = New System.Windows.Forms.Label
        Me.cmb_Common1 = New System.Windows.Forms.ComboBox
        Me.lbl_year_1 = New System.Windows.Forms.Label
        Me.cmb_day_1 = New System.Windows.Forms.ComboBox
        Me.cmb_month_1 = New System.Windows.Forms.ComboBox
        Me.cmb_Common_Condition3 = New System.Windows.Forms.ComboBox
        Me.cmb_year_1 = New System.Windows.Forms.ComboBox
        Me.cmb_Common_Condition2 = New System.Windows.Forms.ComboBox
        Me.cmb_sex_1 = New System.Windows.Forms.ComboBox
        Me.cmb_kind_1 = New System.Windows.Forms.ComboBox
        Me.cmb_Common_Condition1 = New System.Windows.Forms.ComboBox
        Me.txt_Common_mail_bottom_1 = New SybeRio.LimitTextBox
        Me.chk_Common3 = New System.Windows.Forms.CheckBox
        Me.txt_Common_mail_top_1 = New SybeRio.LimitTextBox
        Me.chk_Common2 = New System.Windows.Forms.CheckBox
        Me.lbl_Common_at_1 = New System.Windows.Forms.Label
        Me.txt_Common_name_1 = New System.Windows.Forms.TextBox
        Me.chk_Common1 = New System.Windows.Forms.CheckBox
        Me.txt_Common_fax_bottom_1 = New SybeRio.LimitTextBox
        Me.txt_Common_name_kana_1 = New SybeRio.LimitTextBox
        Me.txt_Common_fax_middle_1 = New SybeRio.LimitTextBox
        Me.txt_Common_zip_code_top_1 = New SybeRio.LimitTextBox
        Me.txt_Common_fax_top_1 = New SybeRio.LimitTextBox
        Me.txt_Common_zip_code_bottom_1 = New SybeRio.LimitTextBox
        Me.lbl_Common_fax_hihun2_1 = New System.Windows.Forms.Label
        Me.lbl_Common_zip_code_hihun_1 = New System.Windows.Forms.Label
        Me.lbl_Common_fax_hihun1_1 = New System.Windows.Forms.Label
        Me.txt_Common_address1_1 = New System.Windows.Forms.TextBox
        Me.txt_Common_mobile_bottom_1 = New SybeRio.LimitTextBox
        Me.txt_Common_address2_1 = New System.Windows.Forms.TextBox
        Me.txt_Common_mobile_middle_1 = New SybeRio.LimitTextBox
        Me.txt_Common_phone_hihun1_1 = New System.Windows.Forms.Label
        Me.txt_Common_mobile_top_1 = New SybeRio.LimitTextBox
        Me.txt_Common_phone_hihun2_1 = New System.Windows.Forms.Label
        Me.lbl_Common_mobile_hihun2_1 = New System.Windows.Forms.Label
        Me.txt_Common_phone_top_1 = New SybeRio.LimitTextBox
        Me.lbl_Common_mobile_hihun1_1 = New System.Windows.Forms.Label
        Me.txt_Common_phone_middle_1 = New SybeRio.LimitTextBox
        Me.txt_Common_phone_bottom_1 = New SybeRio.LimitTextBox
        Me.grp_family = New System.Windows.Forms.GroupBox
        Me.txt_Family_name_kana_2 = New SybeRio.LimitTextBox
        Me.cmb_Family_living_2 = New System.Windows.Forms.ComboBox
        Me.cmb_Family_sex_2 = New System.Windows.Forms.ComboBox
        Me.txt_Family_name_2 = New System.Windows.Forms.TextBox
        Me.lbl_Family_birthday_day_2 = New System.Windows.Forms.Label
        Me.cmb_Family_generation_2 = New System.Windows.Forms.ComboBox
        Me.lbl_Family_birthday_month_2 = New System.Windows.Forms.Label
        Me.cmb_Family_relation_2 = New System.Windows.Forms.ComboBox
        Me.lbl_Family_birthday_year_2 = New System.Windows.Forms.Label
        Me.cmb_Family_birthday_year_2 = New System.Windows.Forms.ComboBox
        Me.cmb_Family_birthday_day_2 = New System.Windows.Forms.ComboBox
        Me.cmb_Family_birthday_month_2 = New System.Windows.Forms.ComboBox
        Me.txt_Family_name_kana_1 = New SybeRio.LimitTextBox
        Me.cmb_Family_living_1 = New System.Windows.Forms.ComboBox
        Me.cmb_Family_sex_1 = New System.Windows.Forms.ComboBox
        Me.txt_Family_name_1 = New System.Windows.Forms.TextBox
        Me.lbl_Family_birthday_day_1 = New System.Windows.Forms.Label
        Me.cmb_Family_generation_1 = New System.Windows.Forms.ComboBox
        Me.lbl_Family_birthday_month_1 = New System.Windows.Forms.Label
        Me.cmb_Family_relation_1 = New System.Windows.Forms.ComboBox
        Me.lbl_Family_birthday_year_1 = New System.Windows.Forms.Label
        Me.cmb_Family_birthday_year_1 = New System.Windows.Forms.ComboBox
        Me.cmb_Family_birthday_day_1 = New System.Windows.Forms.ComboBox
        Me.cmb_Family_birthday_month_1 = New System.Windows.Forms.ComboBox
        Me.cmb_Family_Condition2 = New System.Windows.Forms.ComboBox
        Me.cmb_Family2 = New System.Windows.Forms.ComboBox
        Me.cmb_Family_Condition1 = New System.Windows.Forms.ComboBox
        Me.cmb_Family1 = New System.Windows.Forms.ComboBox
        Me.chk_Family2 = New System.Windows.Forms.CheckBox
        Me.chk_Family1 = New System.Windows.Forms.CheckBox
        Me.grp_introducer = New System.Windows.Forms.GroupBox
        Me.txt_intr_customer_cd_2 = New SybeRio.LimitTextBox
        Me.txt_intr_customer_cd_1 = New SybeRio.LimitTextBox
        Me.txt_intr_fax_bottom_2 = New SybeRio.LimitTextBox
        Me.txt_intr_fax_middle_2 = New SybeRio.LimitTextBox
        Me.txt_intr_fax_top_2 = New SybeRio.LimitTextBox
        Me.txt_intr_mobile_bottom_2 = New SybeRio.LimitTextBox
        Me.txt_intr_mobile_middle_2 = New SybeRio.LimitTextBox
        Me.txt_intr_mobile_top_2 = New SybeRio.LimitTextBox
        Me.txt_intr_phone_bottom_2 = New SybeRio.LimitTextBox
        Me.txt_intr_phone_middle_2 = New SybeRio.LimitTextBox
        Me.txt_intr_phone_top_2 = New SybeRio.LimitTextBox
        Me.txt_intr_address2_2 = New System.Windows.Forms.TextBox
        Me.txt_intr_address1_2 = New System.Windows.Forms.TextBox
        Me.txt_intr_name_kana_2 = New SybeRio.LimitTextBox
        Me.txt_intr_name_2 = New System.Windows.Forms.TextBox
        Me.txt_intr_zip_bottom_2 = New SybeRio.LimitTextBox
        Me.txt_intr_zip_top_2 = New SybeRio.LimitTextBox
        Me.lbl_intr_mobile_hihun2_2 = New System.Windows.Forms.Label
        Me.lbl_intr_fax_hihun2_2 = New System.Windows.Forms.Label
        Me.lbl_intr_zip_hihun_2 = New System.Windows.Forms.Label
        Me.lbl_intr_mobile_hihun1_2 = New System.Windows.Forms.Label
        Me.lbl_intr_fax_hihun1_2 = New System.Windows.Forms.Label
        Me.lbl_intr_phone_hihun2_2 = New System.Windows.Forms.Label
        Me.lbl_intr_phone_hihun1_2 = New System.Windows.Forms.Label
        Me.txt_intr_fax_bottom_1 = New SybeRio.LimitTextBox
        Me.txt_intr_fax_middle_1 = New SybeRio.LimitTextBox
        Me.txt_intr_fax_top_1 = New SybeRio.LimitTextBox
        Me.txt_intr_mobile_bottom_1 = New SybeRio.LimitTextBox
        Me.txt_intr_mobile_middle_1 = New SybeRio.LimitTextBox
        Me.txt_intr_mobile_top_1 = New SybeRio.LimitTextBox
        Me.txt_intr_phone_bottom_1 = New SybeRio.LimitTextBox
        Me.txt_intr_phone_middle_1 = New SybeRio.LimitTextBox
        Me.txt_intr_phone_top_1 = New SybeRio.LimitTextBox
        Me.txt_intr_address2_1 = New System.Windows.Forms.TextBox
        Me.txt_intr_address1_1 = New System.Windows.Forms.TextBox
        Me.txt_intr_name_kana_1 = New SybeRio.LimitTextBox
        Me.txt_intr_name_1 = New System.Windows.Forms.TextBox
        Me.txt_intr_zip_bottom_1 = New SybeRio.LimitTextBox
        Me.txt_intr_zip_top_1 = New SybeRio.LimitTextBox
        Me.lbl_intr_mobile_hihun2_1 = New System.Windows.Forms.Label
        Me.lbl_intr_fax_hihun2_1 = New System.Windows.Forms.Label
        Me.lbl_intr_zip_hihun_1 = New System.Windows.Forms.Label
        Me.lbl_intr_mobile_hihun1_1 = New System.Windows.Forms.Label
        Me.lbl_intr_fax_hihun1_1 = New System.Windows.Forms.Label
        Me.lbl_intr_phone_hihun2_1 = New System.Windows.Forms.Label
        Me.lbl_intr_phone_hihun1_1 = New System.Windows.Forms.Label
        Me.chk_introducer2 = New System.Windows.Forms.CheckBox
        Me.chk_introducer1 = New System.Windows.Forms.CheckBox
        Me.cmb_introducer_Condition2 = New System.Windows.Forms.ComboBox
        Me.cmb_introducer2 = New System.Windows.Forms.ComboBox
        Me.cmb_introducer_Condition1 = New System.Windows.Forms.ComboBox
        Me.cmb_introducer1 = New System.Windows.Forms.ComboBox
        Me.GroupBox8 = New System.Windows.Forms.GroupBox
        Me.txt_SearchCondition = New System.Windows.Forms.TextBox
        Me.grp_history = New System.Windows.Forms.GroupBox
        Me.cmb_history_salesman_2 = New System.Windows.Forms.ComboBox
        Me.lbl_history_day_2 = New System.Windows.Forms.Label
        Me.lbl_history_month_2 = New System.Windows.Forms.Label
        Me.lbl_history_year_2 = New System.Windows.Forms.Label
        Me.cmb_history_day_2 = New System.Windows.Forms.ComboBox
        Me.cmb_history_month_2 = New System.Windows.Forms.ComboBox
        Me.cmb_history_year_2 = New System.Windows.Forms.ComboBox
        Me.cmb_histoy_kind_2 = New System.Windows.Forms.ComboBox
        Me.txt_history_subject_2 = New System.Windows.Forms.TextBox
        Me.cmb_history_salesman_1 = New System.Windows.Forms.ComboBox
        Me.lbl_history_day_1 = New System.Windows.Forms.Label
        Me.lbl_history_month_1 = New System.Windows.Forms.Label
        Me.lbl_history_year_1 = New System.Windows.Forms.Label
        Me.cmb_history_day_1 = New System.Windows.Forms.ComboBox
        Me.cmb_history_month_1 = New System.Windows.Forms.ComboBox
        Me.cmb_history_year_1 = New System.Windows.Forms.ComboBox
        Me.cmb_histoy_kind_1 = New System.Windows.Forms.ComboBox
        Me.txt_history_subject_1 = New System.Windows.Forms.TextBox
        Me.cmb_history_Condition2 = New System.Windows.Forms.ComboBox
        Me.cmb_history2 = New System.Windows.Forms.ComboBox
        Me.cmb_history_Condition1 = New System.Windows.Forms.ComboBox
        Me.cmb_history1 = New System.Windows.Forms.ComboBox
        Me.chk_history2 = New System.Windows.Forms.CheckBox
        Me.chk_history1 = New System.Windows.Forms.CheckBox
        Me.txt_searchSQL = New System.Windows.Forms.TextBox
        Me.grp_house = New System.Windows.Forms.GroupBox
        Me.txt_common_id_6 = New SybeRio.LimitTextBox
        Me.txt_common_id_5 = New SybeRio.LimitTextBox
        Me.txt_common_id_4 = New SybeRio.LimitTextBox
        Me.txt_common_id_3 = New SybeRio.LimitTextBox
        Me.txt_common_id_2 = New SybeRio.LimitTextBox
        Me.txt_common_id_1 = New SybeRio.LimitTextBox
        Me.txt_house_zip_bottom_6 = New SybeRio.LimitTextBox
        Me.txt_house_zip_top_6 = New SybeRio.LimitTextBox
        Me.txt_house_building_area_6 = New SybeRio.LimitTextBox
        Me.txt_house_land_area_6 = New SybeRio.LimitTextBox
        Me.txt_house_parking_6 = New SybeRio.LimitTextBox
        Me.txt_house_fax_bottom_6 = New SybeRio.LimitTextBox
        Me.txt_house_fax_middle_6 = New SybeRio.LimitTextBox
        Me.txt_house_fax_top_6 = New SybeRio.LimitTextBox
        Me.txt_house_phone_bottom_6 = New SybeRio.LimitTextBox
        Me.txt_house_phone_middle_6 = New SybeRio.LimitTextBox
        Me.txt_house_phone_top_6 = New SybeRio.LimitTextBox
        Me.cmb_house_build_years_6 = New System.Windows.Forms.ComboBox
        Me.cmb_house_building_unit_6 = New System.Windows.Forms.ComboBox
        Me.cmb_house_land_unit_6 = New System.Windows.Forms.ComboBox
        Me.lbl_house_fax_top_hihun2_6 = New System.Windows.Forms.Label
        Me.cmb_house_layout_6 = New System.Windows.Forms.ComboBox
        Me.cmb_house_building_structure_6 = New System.Windows.Forms.ComboBox
        Me.cmb_house_maker_6 = New System.Windows.Forms.ComboBox
        Me.lbl_house_fax_top_hihun1_6 = New System.Windows.Forms.Label
        Me.cmb_house_building_type_6 = New System.Windows.Forms.ComboBox
        Me.lbl_house_phone_hihun2_6 = New System.Windows.Forms.Label
        Me.cmb_house_Possession_6 = New System.Windows.Forms.ComboBox
        Me.lbl_house_phone_hihun1_6 = New System.Windows.Forms.Label
        Me.lbl_house_zip_hihun_6 = New System.Windows.Forms.Label
        Me.txt_house_address2_6 = New System.Windows.Forms.TextBox
        Me.txt_house_address1_6 = New System.Windows.Forms.TextBox
        Me.txt_house_name_6 = New System.Windows.Forms.TextBox
        Me.txt_house_zip_bottom_5 = New SybeRio.LimitTextBox
        Me.txt_house_zip_top_5 = New SybeRio.LimitTextBox
        Me.txt_house_building_area_5 = New SybeRio.LimitTextBox
        Me.txt_house_land_area_5 = New SybeRio.LimitTextBox
        Me.txt_house_parking_5 = New SybeRio.LimitTextBox
        Me.txt_house_fax_bottom_5 = New SybeRio.LimitTextBox
        Me.txt_house_fax_middle_5 = New SybeRio.LimitTextBox
        Me.txt_house_fax_top_5 = New SybeRio.LimitTextBox
        Me.txt_house_phone_bottom_5 = New SybeRio.LimitTextBox
        Me.txt_house_phone_middle_5 = New SybeRio.LimitTextBox
        Me.txt_house_phone_top_5 = New SybeRio.LimitTextBox
        Me.cmb_house_build_years_5 = New System.Windows.Forms.ComboBox
        Me.cmb_house_building_unit_5 = New System.Windows.Forms.ComboBox
        Me.cmb_house_land_unit_5 = New System.Windows.Forms.ComboBox
        Me.lbl_house_fax_top_hihun2_5 = New System.Windows.Forms.Label
        Me.cmb_house_layout_5 = New System.Windows.Forms.ComboBox
        Me.cmb_house_building_structure_5 = New System.Windows.Forms.ComboBox
        Me.cmb_house_maker_5 = New System.Windows.Forms.ComboBox
        Me.lbl_house_fax_top_hihun1_5 = New System.Windows.Forms.Label
        Me.cmb_house_building_type_5 = New System.Windows.Forms.ComboBox
        Me.lbl_house_phone_hihun2_5 = New System.Windows.Forms.Label
        Me.cmb_house_Possession_5 = New System.Windows.Forms.ComboBox
        Me.lbl_house_phone_hihun1_5 = New System.Windows.Forms.Label
        Me.lbl_house_zip_hihun_5 = New System.Windows.Forms.Label
        Me.txt_house_address2_5 = New System.Windows.Forms.TextBox
        Me.txt_house_address1_5 = New System.Windows.Forms.TextBox
        Me.txt_house_name_5 = New System.Windows.Forms.TextBox
        Me.txt_house_zip_bottom_4 = New SybeRio.LimitTextBox
        Me.txt_house_zip_top_4 = New SybeRio.LimitTextBox
        Me.txt_house_building_area_4 = New SybeRio.LimitTextBox
        Me.txt_house_land_area_4 = New SybeRio.LimitTextBox
        Me.txt_house_parking_4 = New SybeRio.LimitTextBox
        Me.txt_house_fax_bottom_4 = New SybeRio.LimitTextBox
        Me.txt_house_fax_middle_4 = New SybeRio.LimitTextBox
        Me.txt_house_fax_top_4 = New SybeRio.LimitTextBox
        Me.txt_house_phone_bottom_4 = New SybeRio.LimitTextBox
        Me.txt_house_phone_middle_4 = New SybeRio.LimitTextBox
        Me.txt_house_phone_top_4 = New SybeRio.LimitTextBox
        Me.cmb_house_build_years_4 = New System.Windows.Forms.ComboBox
        Me.cmb_house_building_unit_4 = New System.Windows.Forms.ComboBox
        Me.cmb_house_land_unit_4 = New System.Windows.Forms.ComboBox
        Me.lbl_house_fax_top_hihun2_4 = New System.Windows.Forms.Label
        Me.cmb_house_layout_4 = New System.Windows.Forms.ComboBox
        Me.cmb_house_building_structure_4 = New System.Windows.Forms.ComboBox
        Me.cmb_house_maker_4 = New System.Windows.Forms.ComboBox
        Me.lbl_house_fax_top_hihun1_4 = New System.Windows.Forms.Label
        Me.cmb_house_building_type_4 = New System.Windows.Forms.ComboBox
        Me.lbl_house_phone_hihun2_4 = New System.Windows.Forms.Label
        Me.cmb_house_Possession_4 = New System.Windows.Forms.ComboBox
        Me.lbl_house_phone_hihun1_4 = New System.Windows.Forms.Label
        Me.lbl_house_zip_hihun_4 = New System.Windows.Forms.Label
        Me.txt_house_address2_4 = New System.Windows.Forms.TextBox
        Me.txt_house_address1_4 = New System.Windows.Forms.TextBox
        Me.txt_house_name_4 = New System.Windows.Forms.TextBox
        Me.txt_house_zip_bottom_3 = New SybeRio.LimitTextBox
        Me.txt_house_zip_top_3 = New SybeRio.LimitTextBox
        Me.txt_house_building_area_3 = New SybeRio.LimitTextBox
        Me.txt_house_land_area_3 = New SybeRio.LimitTextBox
        Me.txt_house_parking_3 = New SybeRio.LimitTextBox
        Me.txt_house_fax_bottom_3 = New SybeRio.LimitTextBox
        Me.txt_house_fax_middle_3 = New SybeRio.LimitTextBox
        Me.txt_house_fax_top_3 = New SybeRio.LimitTextBox
        Me.txt_house_phone_bottom_3 = New SybeRio.LimitTextBox
        Me.txt_house_phone_middle_3 = New SybeRio.LimitTextBox
        Me.txt_house_phone_top_3 = New SybeRio.LimitTextBox
        Me.cmb_house_build_years_3 = New System.Windows.Forms.ComboBox
        Me.cmb_house_building_unit_3 = New System.Windows.Forms.ComboBox
        Me.cmb_house_land_unit_3 = New System.Windows.Forms.ComboBox
        Me.lbl_house_fax_top_hihun2_3 = New System.Windows.Forms.Label
        Me.cmb_house_layout_3 = New System.Windows.Forms.ComboBox
        Me.cmb_house_building_structure_3 = New System.Windows.Forms.ComboBox
        Me.cmb_house_maker_3 = New System.Windows.Forms.ComboBox
        Me.lbl_house_fax_top_hihun1_3 = New System.Windows.Forms.Label
        Me.cmb_house_building_type_3 = New System.Windows.Forms.ComboBox
        Me.lbl_house_phone_hihun2_3 = New System.Windows.Forms.Label
        Me.cmb_house_Possession_3 = New System.Windows.Forms.ComboBox
        Me.lbl_house_phone_hihun1_3 = New System.Windows.Forms.Label
        Me.lbl_house_zip_hihun_3 = New System.Windows.Forms.Label
        Me.txt_house_address2_3 = New System.Windows.Forms.TextBox
        Me.txt_house_address1_3 = New System.Windows.Forms.TextBox
        Me.txt_house_name_3 = New System.Windows.Forms.TextBox
        Me.txt_house_zip_bottom_2 = New SybeRio.LimitTextBox
        Me.txt_house_zip_top_2 = New SybeRio.LimitTextBox
        Me.txt_house_building_area_2 = New SybeRio.LimitTextBox
        Me.txt_house_land_area_2 = New SybeRio.LimitTextBox
        Me.txt_house_parking_2 = New SybeRio.LimitTextBox
        Me.txt_house_fax_bottom_2 = New SybeRio.LimitTextBox
        Me.txt_house_fax_middle_2 = New SybeRio.LimitTextBox
        Me.txt_house_fax_top_2 = New SybeRio.LimitTextBox
        Me.txt_house_phone_bottom_2 = New SybeRio.LimitTextBox
        Me.txt_house_phone_middle_2 = New SybeRio.LimitTextBox
        Me.txt_house_phone_top_2 = New SybeRio.LimitTextBox
        Me.cmb_house_build_years_2 = New System.Windows.Forms.ComboBox
        Me.cmb_house_building_unit_2 = New System.Windows.Forms.ComboBox
        Me.cmb_house_land_unit_2 = New System.Windows.Forms.ComboBox
        Me.lbl_house_fax_top_hihun2_2 = New System.Windows.Forms.Label
        Me.cmb_house_layout_2 = New System.Windows.Forms.ComboBox
        Me.cmb_house_building_structure_2 = New System.Windows.Forms.ComboBox
        Me.cmb_house_maker_2 = New System.Windows.Forms.ComboBox
        Me.lbl_house_fax_top_hihun1_2 = New System.Windows.Forms.Label
        Me.cmb_house_building_type_2 = New System.Windows.Forms.ComboBox
        Me.lbl_house_phone_hihun2_2 = New System.Windows.Forms.Label
        Me.cmb_house_Possession_2 = New System.Windows.Forms.ComboBox
        Me.lbl_house_phone_hihun1_2 = New System.Windows.Forms.Label
        Me.lbl_house_zip_hihun_2 = New System.Windows.Forms.Label
        Me.txt_house_address2_2 = New System.Windows.Forms.TextBox
        Me.txt_house_address1_2 = New System.Windows.Forms.TextBox
        Me.txt_house_name_2 = New System.Windows.Forms.TextBox
        Me.txt_house_zip_bottom_1 = New SybeRio.LimitTextBox
        Me.txt_house_zip_top_1 = New SybeRio.LimitTextBox
        Me.txt_house_building_area_1 = New SybeRio.LimitTextBox
        Me.txt_house_land_area_1 = New SybeRio.LimitTextBox
        Me.txt_house_parking_1 = New SybeRio.LimitTextBox
        Me.txt_house_fax_bottom_1 = New SybeRio.LimitTextBox
        Me.txt_house_fax_middle_1 = New SybeRio.LimitTextBox
        Me.txt_house_fax_top_1 = New SybeRio.LimitTextBox
        Me.txt_house_phone_bottom_1 = New SybeRio.LimitTextBox
        Me.txt_house_phone_middle_1 = New SybeRio.LimitTextBox
        Me.txt_house_phone_top_1 = New SybeRio.LimitTextBox
        Me.cmb_house_build_years_1 = New System.Windows.Forms.ComboBox
        Me.cmb_house_building_unit_1 = New System.Windows.Forms.ComboBox
        Me.cmb_house_land_unit_1 = New System.Windows.Forms.ComboBox
        Me.lbl_house_fax_top_hihun2_1 = New System.Windows.Forms.Label
        Me.cmb_house_layout_1 = New System.Windows.Forms.ComboBox
        Me.cmb_house_building_structure_1 = New System.Windows.Forms.ComboBox
        Me.cmb_house_maker_1 = New System.Windows.Forms.ComboBox
        Me.lbl_house_fax_top_hihun1_1 = New System.Windows.Forms.Label
        Me.cmb_house_building_type_1 = New System.Windows.Forms.ComboBox
        Me.lbl_house_phone_hihun2_1 = New System.Windows.Forms.Label
        Me.cmb_house_Possession_1 = New System.Windows.Forms.ComboBox
        Me.lbl_house_phone_hihun1_1 = New System.Windows.Forms.Label
        Me.lbl_house_zip_hihun_1 = New System.Windows.Forms.Label
        Me.txt_house_address2_1 = New System.Windows.Forms.TextBox
        Me.txt_house_address1_1 = New System.Windows.Forms.TextBox
        Me.txt_house_name_1 = New System.Windows.Forms.TextBox
        Me.cmb_House_Condition6 = New System.Windows.Forms.ComboBox
        Me.cmb_House_Condition5 = New System.Windows.Forms.ComboBox
        Me.cmb_House_Condition4 = New System.Windows.Forms.ComboBox
        Me.cmb_House6 = New System.Windows.Forms.ComboBox
        Me.cmb_House5 = New System.Windows.Forms.ComboBox
        Me.cmb_House4 = New System.Windows.Forms.ComboBox
        Me.chk_House6 = New System.Windows.Forms.CheckBox
        Me.chk_House5 = New System.Windows.Forms.CheckBox
        Me.chk_House4 = New System.Windows.Forms.CheckBox
        Me.cmb_House_Condition3 = New System.Windows.Forms.ComboBox
        Me.cmb_House3 = New System.Windows.Forms.ComboBox
        Me.cmb_House_Condition2 = New System.Windows.Forms.ComboBox
        Me.cmb_House2 = New System.Windows.Forms.ComboBox
        Me.cmb_House_Condition1 = New System.Windows.Forms.ComboBox
        Me.cmb_House1 = New System.Windows.Forms.ComboBox
        Me.chk_House3 = New System.Windows.Forms.CheckBox
        Me.chk_House2 = New System.Windows.Forms.CheckBox
        Me.chk_House1 = New System.Windows.Forms.CheckBox
        Me.grp_diagnosis = New System.Windows.Forms.GroupBox
        Me.lbl_diagnosis_day_4 = New System.Windows.Forms.Label
        Me.lbl_diagnosis_month_4 = New System.Windows.Forms.Label
        Me.lbl_diagnosis_year_4 = New System.Windows.Forms.Label
        Me.cmb_diagnosis_day_4 = New System.Windows.Forms.ComboBox
        Me.cmb_diagnosis_month_4 = New System.Windows.Forms.ComboBox
        Me.cmb_diagnosis_year_4 = New System.Windows.Forms.ComboBox
        Me.cmb_diagnosis_div2_4 = New System.Windows.Forms.ComboBox
        Me.cmb_diagnosis_div1_4 = New System.Windows.Forms.ComboBox
        Me.cmb_diagnosis_person_4 = New System.Windows.Forms.ComboBox
        Me.lbl_diagnosis_day_2 = New System.Windows.Forms.Label
        Me.lbl_diagnosis_month_2 = New System.Windows.Forms.Label
        Me.lbl_diagnosis_year_2 = New System.Windows.Forms.Label
        Me.cmb_diagnosis_day_2 = New System.Windows.Forms.ComboBox
        Me.cmb_diagnosis_month_2 = New System.Windows.Forms.ComboBox
        Me.cmb_diagnosis_year_2 = New System.Windows.Forms.ComboBox
        Me.cmb_diagnosis_div2_2 = New System.Windows.Forms.ComboBox
        Me.cmb_diagnosis_div1_2 = New System.Windows.Forms.ComboBox
        Me.cmb_diagnosis_person_2 = New System.Windows.Forms.ComboBox
        Me.lbl_diagnosis_day_3 = New System.Windows.Forms.Label
        Me.lbl_diagnosis_month_3 = New System.Windows.Forms.Label
        Me.lbl_diagnosis_year_3 = New System.Windows.Forms.Label
        Me.cmb_diagnosis_day_3 = New System.Windows.Forms.ComboBox
        Me.cmb_diagnosis_month_3 = New System.Windows.Forms.ComboBox
        Me.cmb_diagnosis_year_3 = New System.Windows.Forms.ComboBox
        Me.cmb_diagnosis_div2_3 = New System.Windows.Forms.ComboBox
        Me.cmb_diagnosis_div1_3 = New System.Windows.Forms.ComboBox
        Me.cmb_diagnosis_person_3 = New System.Windows.Forms.ComboBox
        Me.lbl_diagnosis_day_1 = New System.Windows.Forms.Label
        Me.lbl_diagnosis_month_1 = New System.Windows.Forms.Label
        Me.lbl_diagnosis_year_1 = New System.Windows.Forms.Label
        Me.cmb_diagnosis_day_1 = New System.Windows.Forms.ComboBox
        Me.cmb_diagnosis_month_1 = New System.Windows.Forms.ComboBox
        Me.cmb_diagnosis_year_1 = New System.Windows.Forms.ComboBox
        Me.cmb_diagnosis_div2_1 = New System.Windows.Forms.ComboBox
        Me.cmb_diagnosis_div1_1 = New System.Windows.Forms.ComboBox
        Me.cmb_diagnosis_person_1 = New System.Windows.Forms.ComboBox
        Me.cmb_diagnosis_Condition4 = New System.Windows.Forms.ComboBox
        Me.cmb_diagnosis4 = New System.Windows.Forms.ComboBox
        Me.cmb_diagnosis_Condition3 = New System.Windows.Forms.ComboBox
        Me.cmb_diagnosis3 = New System.Windows.Forms.ComboBox
        Me.cmb_diagnosis_Condition2 = New System.Windows.Forms.ComboBox
        Me.cmb_diagnosis2 = New System.Windows.Forms.ComboBox
        Me.cmb_diagnosis_Condition1 = New System.Windows.Forms.ComboBox
        Me.cmb_diagnosis1 = New System.Windows.Forms.ComboBox
        Me.chk_diagnosis4 = New System.Windows.Forms.CheckBox
        Me.chk_diagnosis3 = New System.Windows.Forms.CheckBox
        Me.chk_diagnosis2 = New System.Windows.Forms.CheckBox
        Me.chk_diagnosis1 = New System.Windows.Forms.CheckBox
        Me.grp_construction = New System.Windows.Forms.GroupBox
        Me.cmb_delivery_month_1 = New System.Windows.Forms.ComboBox
        Me.lbl_delivery_day_4 = New System.Windows.Forms.Label
        Me.lbl_delivery_month_4 = New System.Windows.Forms.Label
        Me.lbl_delivery_year_4 = New System.Windows.Forms.Label
        Me.cmb_delivery_day_4 = New System.Windows.Forms.ComboBox
        Me.cmb_delivery_month_4 = New System.Windows.Forms.ComboBox
        Me.cmb_delivery_year_4 = New System.Windows.Forms.ComboBox
        Me.lbl_delivery_day_3 = New System.Windows.Forms.Label
        Me.lbl_delivery_month_3 = New System.Windows.Forms.Label
        Me.lbl_delivery_year_3 = New System.Windows.Forms.Label
        Me.cmb_delivery_day_3 = New System.Windows.Forms.ComboBox
        Me.cmb_delivery_month_3 = New System.Windows.Forms.ComboBox
        Me.cmb_delivery_year_3 = New System.Windows.Forms.ComboBox
        Me.lbl_delivery_day_2 = New System.Windows.Forms.Label
        Me.lbl_delivery_month_2 = New System.Windows.Forms.Label
        Me.lbl_delivery_year_2 = New System.Windows.Forms.Label
        Me.cmb_delivery_day_2 = New System.Windows.Forms.ComboBox
        Me.cmb_delivery_month_2 = New System.Windows.Forms.ComboBox
        Me.cmb_delivery_year_2 = New System.Windows.Forms.ComboBox
        Me.lbl_delivery_day_1 = New System.Windows.Forms.Label
        Me.lbl_delivery_month_1 = New System.Windows.Forms.Label
        Me.lbl_delivery_year_1 = New System.Windows.Forms.Label
        Me.cmb_delivery_day_1 = New System.Windows.Forms.ComboBox
        Me.cmb_delivery_year_1 = New System.Windows.Forms.ComboBox
        Me.cmb_contract_month_1 = New System.Windows.Forms.ComboBox
        Me.cmb_uke_tanto_4 = New System.Windows.Forms.ComboBox
        Me.cmb_uke_tanto_3 = New System.Windows.Forms.ComboBox
        Me.cmb_uke_tanto_2 = New System.Windows.Forms.ComboBox
        Me.cmb_eigyo_tanto_4 = New System.Windows.Forms.ComboBox
        Me.cmb_eigyo_tanto_3 = New System.Windows.Forms.ComboBox
        Me.cmb_eigyo_tanto_2 = New System.Windows.Forms.ComboBox
        Me.cmb_uke_tanto_1 = New System.Windows.Forms.ComboBox
        Me.cmb_eigyo_tanto_1 = New System.Windows.Forms.ComboBox
        Me.lbl_contract_day_4 = New System.Windows.Forms.Label
        Me.lbl_contract_month_4 = New System.Windows.Forms.Label
        Me.lbl_contract_year_4 = New System.Windows.Forms.Label
        Me.cmb_contract_day_4 = New System.Windows.Forms.ComboBox
        Me.cmb_contract_month_4 = New System.Windows.Forms.ComboBox
        Me.cmb_contract_year_4 = New System.Windows.Forms.ComboBox
        Me.cmb_status_4 = New System.Windows.Forms.ComboBox
        Me.cmb_estimator_4 = New System.Windows.Forms.ComboBox
        Me.txt_contract_money_4 = New SybeRio.LimitTextBox
        Me.txt_estimated_money_4 = New SybeRio.LimitTextBox
        Me.txt_construction_name_4 = New System.Windows.Forms.TextBox
        Me.lbl_contract_day_3 = New System.Windows.Forms.Label
        Me.lbl_contract_month_3 = New System.Windows.Forms.Label
        Me.lbl_contract_year_3 = New System.Windows.Forms.Label
        Me.cmb_contract_day_3 = New System.Windows.Forms.ComboBox
        Me.cmb_contract_month_3 = New System.Windows.Forms.ComboBox
        Me.cmb_contract_year_3 = New System.Windows.Forms.ComboBox
        Me.cmb_status_3 = New System.Windows.Forms.ComboBox
        Me.cmb_estimator_3 = New System.Windows.Forms.ComboBox
        Me.txt_contract_money_3 = New SybeRio.LimitTextBox
        Me.txt_estimated_money_3 = New SybeRio.LimitTextBox
        Me.txt_construction_name_3 = New System.Windows.Forms.TextBox
        Me.cmb_status_2 = New System.Windows.Forms.ComboBox
        Me.cmb_estimator_2 = New System.Windows.Forms.ComboBox
        Me.txt_contract_money_2 = New SybeRio.LimitTextBox
        Me.txt_estimated_money_2 = New SybeRio.LimitTextBox
        Me.lbl_contract_day_2 = New System.Windows.Forms.Label
        Me.lbl_contract_month_2 = New System.Windows.Forms.Label
        Me.lbl_contract_year_2 = New System.Windows.Forms.Label
        Me.cmb_contract_day_2 = New System.Windows.Forms.ComboBox
        Me.cmb_contract_month_2 = New System.Windows.Forms.ComboBox
        Me.cmb_contract_year_2 = New System.Windows.Forms.ComboBox
        Me.txt_construction_name_2 = New System.Windows.Forms.TextBox
        Me.cmb_status_1 = New System.Windows.Forms.ComboBox
        Me.cmb_estimator_1 = New System.Windows.Forms.ComboBox
        Me.txt_contract_money_1 = New SybeRio.LimitTextBox
        Me.txt_estimated_money_1 = New SybeRio.LimitTextBox
        Me.lbl_contract_day_1 = New System.Windows.Forms.Label
        Me.lbl_contract_month_1 = New System.Windows.Forms.Label
        Me.lbl_contract_year_1 = New System.Windows.Forms.Label
        Me.cmb_contract_day_1 = New System.Windows.Forms.ComboBox
        Me.cmb_contract_year_1 = New System.Windows.Forms.ComboBox
        Me.txt_construction_name_1 = New System.Windows.Forms.TextBox
        Me.cmb_construction_Condition4 = New System.Windows.Forms.ComboBox
        Me.cmb_construction4 = New System.Windows.Forms.ComboBox
        Me.cmb_construction_Condition3 = New System.Windows.Forms.ComboBox
        Me.cmb_construction3 = New System.Windows.Forms.ComboBox
        Me.cmb_construction_Condition2 = New System.Windows.Forms.ComboBox
        Me.cmb_construction2 = New System.Windows.Forms.ComboBox
        Me.cmb_construction_Condition1 = New System.Windows.Forms.ComboBox
        Me.cmb_construction1 = New System.Windows.Forms.ComboBox
        Me.chk_construction4 = New System.Windows.Forms.CheckBox
        Me.chk_construction3 = New System.Windows.Forms.CheckBox
        Me.chk_construction2 = New System.Windows.Forms.CheckBox
        Me.chk_construction1 = New System.Windows.Forms.CheckBox
        Me.grp_appliance = New System.Windows.Forms.GroupBox
        Me.txt_appliance_construction_name_4 = New System.Windows.Forms.TextBox
        Me.txt_appliance_construction_name_3 = New System.Windows.Forms.TextBox
        Me.txt_appliance_construction_name_2 = New System.Windows.Forms.TextBox
        Me.txt_appliance_construction_name_1 = New System.Windows.Forms.TextBox
        Me.txt_appliance_article_num_4 = New System.Windows.Forms.TextBox
        Me.txt_appliance_article_num_3 = New System.Windows.Forms.TextBox
        Me.txt_appliance_article_num_2 = New System.Windows.Forms.TextBox
        Me.txt_appliance_article_num_1 = New System.Windows.Forms.TextBox
        Me.cmb_appliance_maker_4 = New System.Windows.Forms.ComboBox
        Me.cmb_appliance_appliance_4 = New System.Windows.Forms.ComboBox
        Me.cmb_appliance_part_4 = New System.Windows.Forms.ComboBox
        Me.cmb_appliance_maker_3 = New System.Windows.Forms.ComboBox
        Me.cmb_appliance_appliance_3 = New System.Windows.Forms.ComboBox
        Me.cmb_appliance_part_3 = New System.Windows.Forms.ComboBox
        Me.cmb_appliance_maker_2 = New System.Windows.Forms.ComboBox
        Me.cmb_appliance_appliance_2 = New System.Windows.Forms.ComboBox
        Me.cmb_appliance_part_2 = New System.Windows.Forms.ComboBox
        Me.cmb_appliance_maker_1 = New System.Windows.Forms.ComboBox
        Me.cmb_appliance_appliance_1 = New System.Windows.Forms.ComboBox
        Me.cmb_appliance_part_1 = New System.Windows.Forms.ComboBox
        Me.cmb_appliance_Condition4 = New System.Windows.Forms.ComboBox
        Me.cmb_appliance4 = New System.Windows.Forms.ComboBox
        Me.cmb_appliance_Condition3 = New System.Windows.Forms.ComboBox
        Me.cmb_appliance3 = New System.Windows.Forms.ComboBox
        Me.cmb_appliance_Condition2 = New System.Windows.Forms.ComboBox
        Me.cmb_appliance2 = New System.Windows.Forms.ComboBox
        Me.cmb_appliance_Condition1 = New System.Windows.Forms.ComboBox
        Me.cmb_appliance1 = New System.Windows.Forms.ComboBox
        Me.chk_appliance4 = New System.Windows.Forms.CheckBox
        Me.chk_appliance3 = New System.Windows.Forms.CheckBox
        Me.chk_appliance2 = New System.Windows.Forms.CheckBox
        Me.chk_appliance1 = New System.Windows.Forms.CheckBox
        Me.grp_subcontractor = New System.Windows.Forms.GroupBox
        Me.cmb_subcontractor_trader_4 = New System.Windows.Forms.ComboBox
        Me.cmb_subcontractor_trader_3 = New System.Windows.Forms.ComboBox
        Me.cmb_subcontractor_trader_2 = New System.Windows.Forms.ComboBox
        Me.cmb_subcontractor_trader_1 = New System.Windows.Forms.ComboBox
        Me.txt_subcontractor_construction_4 = New System.Windows.Forms.TextBox
        Me.lbl_subcontractor_phone_middle_4 = New System.Windows.Forms.Label
        Me.lbl_subcontractor_phone_top_4 = New System.Windows.Forms.Label
        Me.txt_subcontractor_phone_middle_4 = New SybeRio.LimitTextBox
        Me.txt_subcontractor_phone_top_4 = New SybeRio.LimitTextBox
        Me.cmb_subcontractor_gyousyu_4 = New System.Windows.Forms.ComboBox
        Me.txt_subcontractor_person_4 = New System.Windows.Forms.TextBox
        Me.txt_subcontractor_phone_bottom_4 = New SybeRio.LimitTextBox
        Me.txt_subcontractor_construction_3 = New System.Windows.Forms.TextBox
        Me.lbl_subcontractor_phone_middle_3 = New System.Windows.Forms.Label
        Me.lbl_subcontractor_phone_top_3 = New System.Windows.Forms.Label
        Me.txt_subcontractor_phone_middle_3 = New SybeRio.LimitTextBox
        Me.txt_subcontractor_phone_top_3 = New SybeRio.LimitTextBox
        Me.cmb_subcontractor_gyousyu_3 = New System.Windows.Forms.ComboBox
        Me.txt_subcontractor_person_3 = New System.Windows.Forms.TextBox
        Me.txt_subcontractor_phone_bottom_3 = New SybeRio.LimitTextBox
        Me.txt_subcontractor_construction_2 = New System.Windows.Forms.TextBox
        Me.lbl_subcontractor_phone_middle_2 = New System.Windows.Forms.Label
        Me.lbl_subcontractor_phone_top_2 = New System.Windows.Forms.Label
        Me.txt_subcontractor_phone_middle_2 = New SybeRio.LimitTextBox
        Me.txt_subcontractor_phone_top_2 = New SybeRio.LimitTextBox
        Me.cmb_subcontractor_gyousyu_2 = New System.Windows.Forms.ComboBox
        Me.txt_subcontractor_person_2 = New System.Windows.Forms.TextBox
        Me.txt_subcontractor_phone_bottom_2 = New SybeRio.LimitTextBox
        Me.txt_subcontractor_construction_1 = New System.Windows.Forms.TextBox
        Me.lbl_subcontractor_phone_middle_1 = New System.Windows.Forms.Label
        Me.lbl_subcontractor_phone_top_1 = New System.Windows.Forms.Label
        Me.txt_subcontractor_phone_middle_1 = New SybeRio.LimitTextBox
        Me.txt_subcontractor_phone_top_1 = New SybeRio.LimitTextBox
        Me.cmb_subcontractor_gyousyu_1 = New System.Windows.Forms.ComboBox
        Me.txt_subcontractor_person_1 = New System.Windows.Forms.TextBox
        Me.txt_subcontractor_phone_bottom_1 = New SybeRio.LimitTextBox
        Me.cmb_subcontractor_Condition4 = New System.Windows.Forms.ComboBox
        Me.cmb_subcontractor4 = New System.Windows.Forms.ComboBox
        Me.cmb_subcontractor_Condition3 = New System.Windows.Forms.ComboBox
        Me.cmb_subcontractor3 = New System.Windows.Forms.ComboBox
        Me.cmb_subcontractor_Condition2 = New System.Windows.Forms.ComboBox
        Me.cmb_subcontractor2 = New System.Windows.Forms.ComboBox
        Me.cmb_subcontractor_Condition1 = New System.Windows.Forms.ComboBox
        Me.cmb_subcontractor1 = New System.Windows.Forms.ComboBox
        Me.chk_subcontractor4 = New System.Windows.Forms.CheckBox
        Me.chk_subcontractor3 = New System.Windows.Forms.CheckBox
        Me.chk_subcontractor2 = New System.Windows.Forms.CheckBox
        Me.chk_subcontractor1 = New System.Windows.Forms.CheckBox
        Me.pic_rogo = New System.Windows.Forms.PictureBox
        Me.Button2 = New System.Windows.Forms.Button
        Me.btn_Search_Or = New System.Windows.Forms.Button
        Me.grp_pet = New System.Windows.Forms.GroupBox
        Me.txt_pet_memo_1 = New System.Windows.Forms.TextBox
        Me.txt_pet_kind_1 = New System.Windows.Forms.TextBox
        Me.lbl_pet_cond = New System.Windows.Forms.Label
        Me.cmb_Pet_Condition2 = New System.Windows.Forms.ComboBox
        Me.cmb_Pet_Condition1 = New System.Windows.Forms.ComboBox
        Me.cmb_pet1 = New System.Windows.Forms.ComboBox
        Me.chk_pet2 = New System.Windows.Forms.CheckBox
        Me.chk_pet1 = New System.Windows.Forms.CheckBox
        Me.cmb_construction_form_2 = New System.Windows.Forms.ComboBox
        Me.cmb_construction_form_4 = New System.Windows.Forms.ComboBox
        Me.cmb_construction_form_1 = New System.Windows.Forms.ComboBox
        Me.cmb_construction_form_3 = New System.Windows.Forms.ComboBox
        Me.grp_customer.SuspendLayout()
        Me.grp_family.SuspendLayout()
        Me.grp_introducer.SuspendLayout()
        Me.GroupBox8.SuspendLayout()
        Me.grp_history.SuspendLayout()
        Me.grp_house.SuspendLayout()
        Me.grp_diagnosis.SuspendLayout()
        Me.grp_construction.SuspendLayout()
        Me.grp_appliance.SuspendLayout()
        Me.grp_subcontractor.SuspendLayout()
        CType(Me.pic_rogo, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grp_pet.SuspendLayout()
        Me.SuspendLayout()
        '
        'btn_Add_Condition
        '
        Me.btn_Add_Condition.BackColor = System.Drawing.Color.Gainsboro
        Me.btn_Add_Condition.Location = New System.Drawing.Point(16, 46)
        Me.btn_Add_Condition.Name = "btn_Add_Condition"
        Me.btn_Add_Condition.Size = New System.Drawing.Size(128, 34)
        Me.btn_Add_Condition.TabIndex = 6
        Me.btn_Add_Condition.Text = "検索条件に追加する"
        Me.btn_Add_Condition.UseVisualStyleBackColor = False
        '
        'btn_Clear_Condition
        '
        Me.btn_Clear_Condition.BackColor = System.Drawing.Color.Gainsboro
        Me.btn_Clear_Condition.Location = New System.Drawing.Point(161, 46)
        Me.btn_Clear_Condition.Name = "btn_Clear_Condition"
        Me.btn_Clear_Condition.Size = New System.Drawing.Size(128, 34)
        Me.btn_Clear_Condition.TabIndex = 7
        Me.btn_Clear_Condition.Text = "検索条件をクリアする"
        Me.btn_Clear_Condition.UseVisualStyleBackColor = False
        '
        'btn_Search
        '
        Me.btn_Search.BackColor = System.Drawing.Color.Gainsboro
        Me.btn_Search.Location = New System.Drawing.Point(306, 46)
        Me.btn_Search.Name = "btn_Search"
        Me.btn_Search.Size = New System.Drawing.Size(200, 34)
        Me.btn_Search.TabIndex = 8
        Me.btn_Search.Text = "すべての条件を満たして検索"
        Me.btn_Search.UseVisualStyleBackColor = False
        '
        'grp_customer
        '
        Me.grp_customer.BackColor = System.Drawing.Color.FromArgb(CType(CType(130, Byte), Integer), CType(CType(195, Byte), Integer), CType(CType(240, Byte), Integer))
        Me.grp_customer.Controls.Add(Me.cmb_attribute2_3)
        Me.grp_customer.Controls.Add(Me.cmb_attribute2_2)
        Me.grp_customer.Controls.Add(Me.cmb_attribute2_1)
        Me.grp_customer.Controls.Add(Me.cmb_attribute1_3)
        Me.grp_customer.Controls.Add(Me.cmb_attribute1_2)
        Me.grp_customer.Controls.Add(Me.cmb_attribute1_1)
        Me.grp_customer.Controls.Add(Me.txt_salesman_name_3)
        Me.grp_customer.Controls.Add(Me.txt_salesman_name_2)
        Me.grp_customer.Controls.Add(Me.txt_salesman_name_1)
        Me.grp_customer.Controls.Add(Me.txt_order_money_3)
        Me.grp_customer.Controls.Add(Me.txt_order_money_2)
        Me.grp_customer.Controls.Add(Me.txt_order_money_1)
        Me.grp_customer.Controls.Add(Me.txt_recognition_3)
        Me.grp_customer.Controls.Add(Me.txt_recognition_2)
        Me.grp_customer.Controls.Add(Me.txt_recognition_1)
        Me.grp_customer.Controls.Add(Me.cmb_attribute_3)
        Me.grp_customer.Controls.Add(Me.cmb_attribute_2)
        Me.grp_customer.Controls.Add(Me.cmb_attribute_1)
        Me.grp_customer.Controls.Add(Me.cmb_customer_rank_3)
        Me.grp_customer.Controls.Add(Me.cmb_customer_rank_2)
        Me.grp_customer.Controls.Add(Me.cmb_customer_rank_1)
        Me.grp_customer.Controls.Add(Me.lbl_day_3)
        Me.grp_customer.Controls.Add(Me.lbl_month_3)
        Me.grp_customer.Controls.Add(Me.lbl_year_3)
        Me.grp_customer.Controls.Add(Me.cmb_day_3)
        Me.grp_customer.Controls.Add(Me.cmb_month_3)
        Me.grp_customer.Controls.Add(Me.cmb_year_3)
        Me.grp_customer.Controls.Add(Me.cmb_sex_3)
        Me.grp_customer.Controls.Add(Me.cmb_kind_3)
        Me.grp_customer.Controls.Add(Me.txt_Common_mail_bottom_3)
        Me.grp_customer.Controls.Add(Me.txt_Common_mail_top_3)
        Me.grp_customer.Controls.Add(Me.lbl_Common_at_3)
        Me.grp_customer.Controls.Add(Me.txt_Common_name_3)
        Me.grp_customer.Controls.Add(Me.txt_Common_fax_bottom_3)
        Me.grp_customer.Controls.Add(Me.txt_Common_name_kana_3)
        Me.grp_customer.Controls.Add(Me.txt_Common_fax_middle_3)
        Me.grp_customer.Controls.Add(Me.txt_Common_zip_code_top_3)
        Me.grp_customer.Controls.Add(Me.txt_Common_fax_top_3)
        Me.grp_customer.Controls.Add(Me.txt_Common_zip_code_bottom_3)
        Me.grp_customer.Controls.Add(Me.lbl_Common_fax_hihun2_3)
        Me.grp_customer.Controls.Add(Me.lbl_Common_zip_code_hihun_3)
        Me.grp_customer.Controls.Add(Me.lbl_Common_fax_hihun1_3)
        Me.grp_customer.Controls.Add(Me.txt_Common_address1_3)
        Me.grp_customer.Controls.Add(Me.txt_Common_mobile_bottom_3)
        Me.grp_customer.Controls.Add(Me.txt_Common_address2_3)
        Me.grp_customer.Controls.Add(Me.txt_Common_mobile_middle_3)
        Me.grp_customer.Controls.Add(Me.txt_Common_phone_hihun1_3)
        Me.grp_customer.Controls.Add(Me.txt_Common_mobile_top_3)
        Me.grp_customer.Controls.Add(Me.txt_Common_phone_hihun2_3)
        Me.grp_customer.Controls.Add(Me.lbl_Common_mobile_hihun2_3)
        Me.grp_customer.Controls.Add(Me.txt_Common_phone_top_3)
        Me.grp_customer.Controls.Add(Me.lbl_Common_mobile_hihun1_3)
        Me.grp_customer.Controls.Add(Me.txt_Common_phone_middle_3)
        Me.grp_customer.Controls.Add(Me.txt_Common_phone_bottom_3)
        Me.grp_customer.Controls.Add(Me.lbl_day_2)
        Me.grp_customer.Controls.Add(Me.lbl_month_2)
        Me.grp_customer.Controls.Add(Me.lbl_year_2)
        Me.grp_customer.Controls.Add(Me.cmb_day_2)
        Me.grp_customer.Controls.Add(Me.cmb_month_2)
        Me.grp_customer.Controls.Add(Me.cmb_year_2)
        Me.grp_customer.Controls.Add(Me.cmb_sex_2)
        Me.grp_customer.Controls.Add(Me.cmb_kind_2)
        Me.grp_customer.Controls.Add(Me.txt_Common_mail_bottom_2)
        Me.grp_customer.Controls.Add(Me.txt_Common_mail_top_2)
        Me.grp_customer.Controls.Add(Me.lbl_Common_at_2)
        Me.grp_customer.Controls.Add(Me.txt_Common_name_2)
        Me.grp_customer.Controls.Add(Me.txt_Common_fax_bottom_2)
        Me.grp_customer.Controls.Add(Me.txt_Common_name_kana_2)
        Me.grp_customer.Controls.Add(Me.txt_Common_fax_middle_2)
        Me.grp_customer.Controls.Add(Me.txt_Common_zip_code_top_2)
        Me.grp_customer.Controls.Add(Me.txt_Common_fax_top_2)
        Me.grp_customer.Controls.Add(Me.txt_Common_zip_code_bottom_2)
        Me.grp_customer.Controls.Add(Me.lbl_Common_fax_hihun2_2)
        Me.grp_customer.Controls.Add(Me.lbl_Common_zip_code_hihun_2)
        Me.grp_customer.Controls.Add(Me.lbl_Common_fax_hihun1_2)
        Me.grp_customer.Controls.Add(Me.txt_Common_address1_2)
        Me.grp_customer.Controls.Add(Me.txt_Common_mobile_bottom_2)
        Me.grp_customer.Controls.Add(Me.txt_Common_address2_2)
        Me.grp_customer.Controls.Add(Me.txt_Common_mobile_middle_2)
        Me.grp_customer.Controls.Add(Me.txt_Common_phone_hihun1_2)
        Me.grp_customer.Controls.Add(Me.txt_Common_mobile_top_2)
        Me.grp_customer.Controls.Add(Me.txt_Common_phone_hihun2_2)
        Me.grp_customer.Controls.Add(Me.lbl_Common_mobile_hihun2_2)
        Me.grp_customer.Controls.Add(Me.txt_Common_phone_top_2)
        Me.grp_customer.Controls.Add(Me.lbl_Common_mobile_hihun1_2)
        Me.grp_customer.Controls.Add(Me.txt_Common_phone_middle_2)
        Me.grp_customer.Controls.Add(Me.txt_Common_phone_bottom_2)
        Me.grp_customer.Controls.Add(Me.cmb_Common3)
        Me.grp_customer.Controls.Add(Me.lbl_day_1)
        Me.grp_customer.Controls.Add(Me.cmb_Common2)
        Me.grp_customer.Controls.Add(Me.lbl_month_1)
        Me.grp_customer.Controls.Add(Me.cmb_Common1)
        Me.grp_customer.Controls.Add(Me.lbl_year_1)
        Me.grp_customer.Controls.Add(Me.cmb_day_1)
        Me.grp_customer.Controls.Add(Me.cmb_month_1)
        Me.grp_customer.Controls.Add(Me.cmb_Common_Condition3)
        Me.grp_customer.Controls.Add(Me.cmb_year_1)
        Me.grp_customer.Controls.Add(Me.cmb_Common_Condition2)
        Me.grp_customer.Controls.Add(Me.cmb_sex_1)
        Me.grp_customer.Controls.Add(Me.cmb_kind_1)
        Me.grp_customer.Controls.Add(Me.cmb_Common_Condition1)
        Me.grp_customer.Controls.Add(Me.txt_Common_mail_bottom_1)
        Me.grp_customer.Controls.Add(Me.chk_Common3)
        Me.grp_customer.Controls.Add(Me.txt_Common_mail_top_1)
        Me.grp_customer.Controls.Add(Me.chk_Common2)
        Me.grp_customer.Controls.Add(Me.lbl_Common_at_1)
        Me.grp_customer.Controls.Add(Me.txt_Common_name_1)
        Me.grp_customer.Controls.Add(Me.chk_Common1)
        Me.grp_customer.Controls.Add(Me.txt_Common_fax_bottom_1)
        Me.grp_customer.Controls.Add(Me.txt_Common_name_kana_1)
        Me.grp_customer.Controls.Add(Me.txt_Common_fax_middle_1)
        Me.grp_customer.Controls.Add(Me.txt_Common_zip_code_top_1)
        Me.grp_customer.Controls.Add(Me.txt_Common_fax_top_1)
        Me.grp_customer.Controls.Add(Me.txt_Common_zip_code_bottom_1)
        Me.grp_customer.Controls.Add(Me.lbl_Common_fax_hihun2_1)
        Me.grp_customer.Controls.Add(Me.lbl_Common_zip_code_hihun_1)
        Me.grp_customer.Controls.Add(Me.lbl_Common_fax_hihun1_1)
        Me.grp_customer.Controls.Add(Me.txt_Common_address1_1)
        Me.grp_customer.Controls.Add(Me.txt_Common_mobile_bottom_1)
        Me.grp_customer.Controls.Add(Me.txt_Common_address2_1)
        Me.grp_customer.Controls.Add(Me.txt_Common_mobile_middle_1)
        Me.grp_customer.Controls.Add(Me.txt_Common_phone_hihun1_1)
        Me.grp_customer.Controls.Add(Me.txt_Common_mobile_top_1)
        Me.grp_customer.Controls.Add(Me.txt_Common_phone_hihun2_1)
        Me.grp_customer.Controls.Add(Me.lbl_Common_mobile_hihun2_1)
        Me.grp_customer.Controls.Add(Me.txt_Common_phone_top_1)
        Me.grp_customer.Controls.Add(Me.lbl_Common_mobile_hihun1_1)
        Me.grp_customer.Controls.Add(Me.txt_Common_phone_middle_1)
        Me.grp_customer.Controls.Add(Me.txt_Common_phone_bottom_1)
        Me.grp_customer.Location = New System.Drawing.Point(16, 86)
        Me.grp_customer.Name = "grp_customer"
        Me.grp_customer.Size = New System.Drawing.Size(397, 81)
        Me.grp_customer.TabIndex = 9
        Me.grp_customer.TabStop = False
        Me.grp_customer.Text = "顧客基本情報"
        '
        'cmb_attribute2_3
        '
        Me.cmb_attribute2_3.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmb_attribute2_3.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cmb_attribute2_3.Items.AddRange(New Object() {"", "○"})
        Me.cmb_attribute2_3.Location = New System.Drawing.Point(423, 526)
        Me.cmb_attribute2_3.Name = "cmb_attribute2_3"
        Me.cmb_attribute2_3.Size = New System.Drawing.Size(75, 20)
        Me.cmb_attribute2_3.TabIndex = 280
        Me.cmb_attribute2_3.Visible = False
        '
        'cmb_attribute2_2
        '
        Me.cmb_attribute2_2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmb_attribute2_2.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cmb_attribute2_2.Items.AddRange(New Object() {"", "○"})
        Me.cmb_attribute2_2.Location = New System.Drawing.Point(209, 529)
        Me.cmb_attribute2_2.Name = "cmb_attribute2_2"
        Me.cmb_attribute2_2.Size = New System.Drawing.Size(75, 20)
        Me.cmb_attribute2_2.TabIndex = 279
        Me.cmb_attribute2_2.Visible = False
        '
        'cmb_attribute2_1
        '
        Me.cmb_attribute2_1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmb_attribute2_1.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cmb_attribute2_1.Items.AddRange(New Object() {"", "○"})
        Me.cmb_attribute2_1.Location = New System.Drawing.Point(20, 526)
        Me.cmb_attribute2_1.Name = "cmb_attribute2_1"
        Me.cmb_attribute2_1.Size = New System.Drawing.Size(75, 20)
        Me.cmb_attribute2_1.TabIndex = 278
        Me.cmb_attribute2_1.Visible = False
        '
        'cmb_attribute1_3
        '
        Me.cmb_attribute1_3.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmb_attribute1_3.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cmb_attribute1_3.Items.AddRange(New Object() {"", "○"})
        Me.InitializeComponentPart2()
        Me.InitializeComponentPart3()
        Me.InitializeComponentPart4()
        Me.InitializeComponentPart5()
        Me.InitializeComponentPart6()
        Me.InitializeComponentPart7()
        Me.InitializeComponentPart8()
        Me.InitializeComponentPart9()
        Me.InitializeComponentPart10()
        Me.InitializeComponentPart11()
        Me.InitializeComponentPart12()
    End Sub
End Class
