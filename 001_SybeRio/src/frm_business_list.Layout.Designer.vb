Partial Class frm_business_list
    Inherits System.Windows.Forms.Form

    'メモ: 以下のプロシージャは Windows フォーム デザイナで必要です。
    'Windows フォーム デザイナを使用して変更できます。  
    'コード エディタを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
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
        Dim DataGridViewCellStyle32 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle33 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle34 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle35 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle36 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle37 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle38 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle39 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle40 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle41 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle42 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle43 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle44 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle45 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle46 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle47 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle48 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle49 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle50 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle51 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle52 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle53 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle54 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle55 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle56 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle57 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle58 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle59 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle60 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle61 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle62 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle63 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle64 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle65 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle66 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle67 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle68 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle69 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle70 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle71 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle72 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle73 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Me.grp_search = New System.Windows.Forms.GroupBox
        Me.cmb_money_condition = New System.Windows.Forms.ComboBox
        Me.Label30 = New System.Windows.Forms.Label
        Me.cmb_money = New System.Windows.Forms.ComboBox
        Me.Label29 = New System.Windows.Forms.Label
        Me.Label28 = New System.Windows.Forms.Label
        Me.Label27 = New System.Windows.Forms.Label
        Me.cmb_status = New System.Windows.Forms.ComboBox
        Me.Label26 = New System.Windows.Forms.Label
        Me.Label23 = New System.Windows.Forms.Label
        Me.cmb_inquiry_kind = New System.Windows.Forms.ComboBox
        Me.Label22 = New System.Windows.Forms.Label
        Me.Label15 = New System.Windows.Forms.Label
        Me.cmb_rank = New System.Windows.Forms.ComboBox
        Me.Label14 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.Label5 = New System.Windows.Forms.Label
        Me.cmb_date2_day = New System.Windows.Forms.ComboBox
        Me.cmb_date2_month = New System.Windows.Forms.ComboBox
        Me.cmb_date2_year = New System.Windows.Forms.ComboBox
        Me.Label6 = New System.Windows.Forms.Label
        Me.cmb_date_2 = New System.Windows.Forms.ComboBox
        Me.Label7 = New System.Windows.Forms.Label
        Me.txt_item_2_value = New System.Windows.Forms.TextBox
        Me.Label8 = New System.Windows.Forms.Label
        Me.cmb_item_2 = New System.Windows.Forms.ComboBox
        Me.Label12 = New System.Windows.Forms.Label
        Me.Label11 = New System.Windows.Forms.Label
        Me.Label10 = New System.Windows.Forms.Label
        Me.cmb_date1_day = New System.Windows.Forms.ComboBox
        Me.cmb_date1_month = New System.Windows.Forms.ComboBox
        Me.cmb_date1_year = New System.Windows.Forms.ComboBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.cmb_date_1 = New System.Windows.Forms.ComboBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.txt_item_1_value = New System.Windows.Forms.TextBox
        Me.Label38 = New System.Windows.Forms.Label
        Me.cmb_item_1 = New System.Windows.Forms.ComboBox
        Me.tab_search_list = New System.Windows.Forms.TabControl
        Me.tab_negotiations = New System.Windows.Forms.TabPage
        Me.dg_negotiations = New System.Windows.Forms.DataGridView
        Me.col_detail = New System.Windows.Forms.DataGridViewButtonColumn
        Me.col_del = New System.Windows.Forms.DataGridViewButtonColumn
        Me.Column17 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.col_receptionist_name = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.col_salesman = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.col_customer_name = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.col_house_name = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Column13 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.colCONSTRUCTION_FORM = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.house_address = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.col_phone = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.col_inquiry_date = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Column10 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Column22 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.col_business_cd = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.col_customer_cd = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.col_house_cd = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.lbl_nego_view_range = New System.Windows.Forms.Label
        Me.lbl_nego_search_count = New System.Windows.Forms.Label
        Me.lbl_search_count = New System.Windows.Forms.Label
        Me.Label13 = New System.Windows.Forms.Label
        Me.Label9 = New System.Windows.Forms.Label
        Me.btn_negotiations_next = New System.Windows.Forms.Button
        Me.btn_negotiations_back = New System.Windows.Forms.Button
        Me.tab_order = New System.Windows.Forms.TabPage
        Me.dg_order = New System.Windows.Forms.DataGridView
        Me.col_order_detail = New System.Windows.Forms.DataGridViewButtonColumn
        Me.col_order_del = New System.Windows.Forms.DataGridViewButtonColumn
        Me.Column1 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.col_ = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.col_order_salesman = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn2 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn3 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Column14 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.colOrderCONSTRUCTION_FORM = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.col_order_house_address = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn4 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn5 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Column7 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Column3 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Column23 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.col_order_business_cd = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.col_order_customer_cd = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.lbl_order_view_range = New System.Windows.Forms.Label
        Me.lbl_order_search_count = New System.Windows.Forms.Label
        Me.Label16 = New System.Windows.Forms.Label
        Me.Label17 = New System.Windows.Forms.Label
        Me.btn_order_next = New System.Windows.Forms.Button
        Me.btn_order_back = New System.Windows.Forms.Button
        Me.TabPage4 = New System.Windows.Forms.TabPage
        Me.dg_delivery = New System.Windows.Forms.DataGridView
        Me.col_delivery_detail = New System.Windows.Forms.DataGridViewButtonColumn
        Me.col_delivery_del = New System.Windows.Forms.DataGridViewButtonColumn
        Me.Column6 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn14 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.col_delivery_salesman = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn15 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn16 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Column15 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Column19 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.col_delivery_house_address = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn17 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn18 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Column8 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn19 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Column11 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Column24 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.col_delivery_business_cd = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.col_delivery_customer_cd = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.lbl_delivery_view_range = New System.Windows.Forms.Label
        Me.lbl_delivery_search_count = New System.Windows.Forms.Label
        Me.Label18 = New System.Windows.Forms.Label
        Me.Label19 = New System.Windows.Forms.Label
        Me.btn_delivery_next = New System.Windows.Forms.Button
        Me.btn_delivery_back = New System.Windows.Forms.Button
        Me.TabPage3 = New System.Windows.Forms.TabPage
        Me.dg_cancel = New System.Windows.Forms.DataGridView
        Me.col_cancel_detail = New System.Windows.Forms.DataGridViewButtonColumn
        Me.col_cancel_del = New System.Windows.Forms.DataGridViewButtonColumn
        Me.col_rank = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn7 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.col_cancel_salesman = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn8 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn9 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Column16 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Column20 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.col_cancel_house_address = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn10 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn11 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn12 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Column12 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Column25 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.col_cancel_business_cd = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.col_cancel_customer_cd = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.lbl_cancel_view_range = New System.Windows.Forms.Label
        Me.lbl_cancel_search_count = New System.Windows.Forms.Label
        Me.Label20 = New System.Windows.Forms.Label
        Me.Label21 = New System.Windows.Forms.Label
        Me.btn_cancel_next = New System.Windows.Forms.Button
        Me.btn_cancel_back = New System.Windows.Forms.Button
        Me.TabPage5 = New System.Windows.Forms.TabPage
        Me.dg_all = New System.Windows.Forms.DataGridView
        Me.col_all_detail = New System.Windows.Forms.DataGridViewButtonColumn
        Me.col_all_del = New System.Windows.Forms.DataGridViewButtonColumn
        Me.Column2 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn21 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.col_all_salesman = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.col_all_customer_name = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.col_all_house_name = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Column18 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Column21 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.col_all_house_address = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.col_all_phone = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Column4 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn25 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Column9 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn26 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn27 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Column5 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Column26 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.col_all_business_cd = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.col_all_customer_cd = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.col_all_house_cd = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.col_all_status = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.col_last_order_money = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.lbl_all_view_range = New System.Windows.Forms.Label
        Me.lbl_all_search_count = New System.Windows.Forms.Label
        Me.Label24 = New System.Windows.Forms.Label
        Me.Label25 = New System.Windows.Forms.Label
        Me.btn_all_next = New System.Windows.Forms.Button
        Me.btn_all_back = New System.Windows.Forms.Button
        Me.btn_serch = New System.Windows.Forms.Button
        Me.btn_business = New System.Windows.Forms.Button
        Me.Label31 = New System.Windows.Forms.Label
        Me.lbl_estimate_total = New System.Windows.Forms.Label
        Me.Label32 = New System.Windows.Forms.Label
        Me.lbl_order_total = New System.Windows.Forms.Label
        Me.btn_clear = New System.Windows.Forms.Button
        Me.Label33 = New System.Windows.Forms.Label
        Me.btn_output_list = New System.Windows.Forms.Button
        Me.pic_rogo = New System.Windows.Forms.PictureBox
        Me.btn_to_business_menu = New System.Windows.Forms.Button
        Me.btn_top = New System.Windows.Forms.Button
        Me.lbl_SearchString = New System.Windows.Forms.Label
        Me.btn_upd_rank = New System.Windows.Forms.Button
        Me.Label34 = New System.Windows.Forms.Label
        Me.cmb_upd_rank = New System.Windows.Forms.ComboBox
        Me.txt_money = New SybeRio.LimitTextBox
        Me.Label35 = New System.Windows.Forms.Label
        Me.cmb_construction_form = New System.Windows.Forms.ComboBox
        Me.Label36 = New System.Windows.Forms.Label
        Me.grp_search.SuspendLayout()
        Me.tab_search_list.SuspendLayout()
        Me.tab_negotiations.SuspendLayout()
        CType(Me.dg_negotiations, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tab_order.SuspendLayout()
        CType(Me.dg_order, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage4.SuspendLayout()
        CType(Me.dg_delivery, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage3.SuspendLayout()
        CType(Me.dg_cancel, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage5.SuspendLayout()
        CType(Me.dg_all, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pic_rogo, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'grp_search
        '
        Me.grp_search.BackColor = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(170, Byte), Integer), CType(CType(150, Byte), Integer))
        Me.grp_search.Controls.Add(Me.cmb_construction_form)
        Me.grp_search.Controls.Add(Me.Label36)
        Me.grp_search.Controls.Add(Me.Label35)
        Me.grp_search.Controls.Add(Me.cmb_status)
        Me.grp_search.Controls.Add(Me.cmb_inquiry_kind)
        Me.grp_search.Controls.Add(Me.cmb_rank)
        Me.grp_search.Controls.Add(Me.cmb_money_condition)
        Me.grp_search.Controls.Add(Me.Label30)
        Me.grp_search.Controls.Add(Me.txt_money)
        Me.grp_search.Controls.Add(Me.cmb_money)
        Me.grp_search.Controls.Add(Me.Label29)
        Me.grp_search.Controls.Add(Me.Label28)
        Me.grp_search.Controls.Add(Me.Label27)
        Me.grp_search.Controls.Add(Me.Label26)
        Me.grp_search.Controls.Add(Me.Label23)
        Me.grp_search.Controls.Add(Me.Label22)
        Me.grp_search.Controls.Add(Me.Label15)
        Me.grp_search.Controls.Add(Me.Label14)
        Me.grp_search.Controls.Add(Me.Label3)
        Me.grp_search.Controls.Add(Me.Label4)
        Me.grp_search.Controls.Add(Me.Label5)
        Me.grp_search.Controls.Add(Me.cmb_date2_day)
        Me.grp_search.Controls.Add(Me.cmb_date2_month)
        Me.grp_search.Controls.Add(Me.cmb_date2_year)
        Me.grp_search.Controls.Add(Me.Label6)
        Me.grp_search.Controls.Add(Me.cmb_date_2)
        Me.grp_search.Controls.Add(Me.Label7)
        Me.grp_search.Controls.Add(Me.txt_item_2_value)
        Me.grp_search.Controls.Add(Me.Label8)
        Me.grp_search.Controls.Add(Me.cmb_item_2)
        Me.grp_search.Controls.Add(Me.Label12)
        Me.grp_search.Controls.Add(Me.Label11)
        Me.grp_search.Controls.Add(Me.Label10)
        Me.grp_search.Controls.Add(Me.cmb_date1_day)
        Me.grp_search.Controls.Add(Me.cmb_date1_month)
        Me.grp_search.Controls.Add(Me.cmb_date1_year)
        Me.grp_search.Controls.Add(Me.Label2)
        Me.grp_search.Controls.Add(Me.cmb_date_1)
        Me.grp_search.Controls.Add(Me.Label1)
        Me.grp_search.Controls.Add(Me.txt_item_1_value)
        Me.grp_search.Controls.Add(Me.Label38)
        Me.grp_search.Controls.Add(Me.cmb_item_1)
        Me.grp_search.Location = New System.Drawing.Point(12, 50)
        Me.grp_search.Name = "grp_search"
        Me.grp_search.Size = New System.Drawing.Size(932, 135)
        Me.grp_search.TabIndex = 2
        Me.grp_search.TabStop = False
        Me.grp_search.Text = "検索条件"
        '
        'cmb_money_condition
        '
        Me.cmb_money_condition.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmb_money_condition.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cmb_money_condition.FormattingEnabled = True
        Me.cmb_money_condition.Items.AddRange(New Object() {"", "以上である", "以下である", "である"})
        Me.cmb_money_condition.Location = New System.Drawing.Point(800, 77)
        Me.cmb_money_condition.Name = "cmb_money_condition"
        Me.cmb_money_condition.Size = New System.Drawing.Size(126, 24)
        Me.cmb_money_condition.TabIndex = 14
        '
        'Label30
        '
        Me.Label30.Location = New System.Drawing.Point(644, 79)
        Me.Label30.Name = "Label30"
        Me.Label30.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label30.Size = New System.Drawing.Size(18, 23)
        Me.Label30.TabIndex = 204
        Me.Label30.Text = "が"
        Me.Label30.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'cmb_money
        '
        Me.cmb_money.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmb_money.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cmb_money.FormattingEnabled = True
        Me.cmb_money.Items.AddRange(New Object() {"", "見積金額", "受注金額", "見積時粗利額", "粗利額"})
        Me.cmb_money.Location = New System.Drawing.Point(489, 78)
        Me.cmb_money.Name = "cmb_money"
        Me.cmb_money.Size = New System.Drawing.Size(149, 24)
        Me.cmb_money.TabIndex = 12
        '
        'Label29
        '
        Me.Label29.Location = New System.Drawing.Point(890, 48)
        Me.Label29.Name = "Label29"
        Me.Label29.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label29.Size = New System.Drawing.Size(36, 22)
        Me.Label29.TabIndex = 201
        Me.Label29.Text = "以前"
        Me.Label29.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label28
        '
        Me.Label28.Location = New System.Drawing.Point(890, 18)
        Me.Label28.Name = "Label28"
        Me.Label28.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label28.Size = New System.Drawing.Size(36, 22)
        Me.Label28.TabIndex = 200
        Me.Label28.Text = "以降"
        Me.Label28.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label27
        '
        Me.Label27.Location = New System.Drawing.Point(184, 108)
        Me.Label27.Name = "Label27"
        Me.Label27.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label27.Size = New System.Drawing.Size(42, 22)
        Me.Label27.TabIndex = 199
        Me.Label27.Text = "である"
        Me.Label27.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'cmb_status
        '
        Me.cmb_status.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmb_status.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cmb_status.FormattingEnabled = True
        Me.cmb_status.Items.AddRange(New Object() {"", "折衝中", "受注", "引渡し", "逸注", "中止", "延期"})
        Me.cmb_status.Location = New System.Drawing.Point(78, 106)
        Me.cmb_status.Name = "cmb_status"
        Me.cmb_status.Size = New System.Drawing.Size(107, 24)
        Me.cmb_status.TabIndex = 17
        '
        'Label26
        '
        Me.Label26.Location = New System.Drawing.Point(12, 108)
        Me.Label26.Name = "Label26"
        Me.Label26.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label26.Size = New System.Drawing.Size(70, 22)
        Me.Label26.TabIndex = 197
        Me.Label26.Text = "ステータスが"
        Me.Label26.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label23
        '
        Me.Label23.Location = New System.Drawing.Point(430, 80)
        Me.Label23.Name = "Label23"
        Me.Label23.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label23.Size = New System.Drawing.Size(48, 22)
        Me.Label23.TabIndex = 196
        Me.Label23.Text = "である"
        Me.Label23.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'cmb_inquiry_kind
        '
        Me.cmb_inquiry_kind.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmb_inquiry_kind.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cmb_inquiry_kind.FormattingEnabled = True
        Me.cmb_inquiry_kind.Location = New System.Drawing.Point(299, 78)
        Me.cmb_inquiry_kind.Name = "cmb_inquiry_kind"
        Me.cmb_inquiry_kind.Size = New System.Drawing.Size(135, 24)
        Me.cmb_inquiry_kind.TabIndex = 16
        '
        'Label22
        '
        Me.Label22.Location = New System.Drawing.Point(230, 80)
        Me.Label22.Name = "Label22"
        Me.Label22.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label22.Size = New System.Drawing.Size(74, 22)
        Me.Label22.TabIndex = 194
        Me.Label22.Text = "引合区分が"
        Me.Label22.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label15
        '
        Me.Label15.Location = New System.Drawing.Point(183, 80)
        Me.Label15.Name = "Label15"
        Me.Label15.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label15.Size = New System.Drawing.Size(43, 22)
        Me.Label15.TabIndex = 193
        Me.Label15.Text = "である"
        Me.Label15.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'cmb_rank
        '
        Me.cmb_rank.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmb_rank.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cmb_rank.FormattingEnabled = True
        Me.cmb_rank.Location = New System.Drawing.Point(58, 78)
        Me.cmb_rank.Name = "cmb_rank"
        Me.cmb_rank.Size = New System.Drawing.Size(127, 24)
        Me.cmb_rank.TabIndex = 15
        '
        'Label14
        '
        Me.Label14.Location = New System.Drawing.Point(12, 80)
        Me.Label14.Name = "Label14"
        Me.Label14.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label14.Size = New System.Drawing.Size(48, 22)
        Me.Label14.TabIndex = 191
        Me.Label14.Text = "ランクが"
        Me.Label14.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label3
        '
        Me.Label3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label3.Location = New System.Drawing.Point(862, 48)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(22, 23)
        Me.Label3.TabIndex = 190
        Me.Label3.Text = "日"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label4
        '
        Me.Label4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label4.Location = New System.Drawing.Point(800, 48)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(22, 23)
        Me.Label4.TabIndex = 189
        Me.Label4.Text = "月"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label5
        '
        Me.Label5.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label5.Location = New System.Drawing.Point(732, 48)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(22, 23)
        Me.Label5.TabIndex = 10
        Me.Label5.Text = "年"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'cmb_date2_day
        '
        Me.cmb_date2_day.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmb_date2_day.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cmb_date2_day.Items.AddRange(New Object() {"", "01", "02", "03", "04", "05", "06", "07", "08", "09", "10", "11", "12", "13", "14", "15", "16", "17", "18", "19", "20", "21", "22", "23", "24", "25", "26", "27", "28", "29", "30", "31"})
        Me.cmb_date2_day.Location = New System.Drawing.Point(822, 48)
        Me.cmb_date2_day.Name = "cmb_date2_day"
        Me.cmb_date2_day.Size = New System.Drawing.Size(39, 24)
        Me.cmb_date2_day.TabIndex = 11
        '
        'cmb_date2_month
        '
        Me.cmb_date2_month.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmb_date2_month.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cmb_date2_month.Items.AddRange(New Object() {"", "01", "02", "03", "04", "05", "06", "07", "08", "09", "10", "11", "12"})
        Me.cmb_date2_month.Location = New System.Drawing.Point(754, 48)
        Me.cmb_date2_month.Name = "cmb_date2_month"
        Me.cmb_date2_month.Size = New System.Drawing.Size(45, 24)
        Me.cmb_date2_month.TabIndex = 10
        '
        'cmb_date2_year
        '
        Me.cmb_date2_year.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmb_date2_year.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cmb_date2_year.Items.AddRange(New Object() {"1900", "1901", "1902", "1903", "1904", "1905", "1906", "1907", "1908", "1909", "1910", "1911", "1912", "1913", "1914", "1915", "1916", "1917", "1918", "1919", "1920", "1921", "1922", "1923", "1924", "1925", "1926", "1927", "1928", "1929", "1930", "1931", "1932", "1933", "1934", "1935", "1936", "1937", "1938", "1939", "1940", "1941", "1942", "1943", "1944", "1945", "1946", "1947", "1948", "1949", "1950", "1951", "1952", "1953", "1954", "1955", "1956", "1957", "1958", "1959", "1960", "1961", "1962", "1963", "1964", "1965", "1966", "1967", "1968", "1969", "1970", "1971", "1972", "1973", "1974", "1975", "1976", "1977", "1978", "1979", "1980", "1981", "1982", "1983", "1984", "1985", "1986", "1987", "1988", "1989", "1990", "1991", "1992", "1993", "1994", "1995", "1996", "1997", "1998", "1999", "2000", "2001", "2002", "2003", "2004", "2005", "2006", "2007"})
        Me.cmb_date2_year.Location = New System.Drawing.Point(668, 48)
        Me.cmb_date2_year.Name = "cmb_date2_year"
        Me.cmb_date2_year.Size = New System.Drawing.Size(63, 24)
        Me.cmb_date2_year.TabIndex = 9
        '
        'Label6
        '
        Me.Label6.Location = New System.Drawing.Point(644, 48)
        Me.Label6.Name = "Label6"
        Me.Label6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label6.Size = New System.Drawing.Size(18, 23)
        Me.Label6.TabIndex = 184
        Me.Label6.Text = "が"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'cmb_date_2
        '
        Me.cmb_date_2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmb_date_2.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cmb_date_2.FormattingEnabled = True
        Me.cmb_date_2.Items.AddRange(New Object() {"", "引合日", "見積日", "受注予定日", "受注日", "工事完了予定日", "逸注日", "中止日", "引渡日", "入金予定日１", "入金予定日２", "入金予定日３", "入金予定日４", "入金予定日５"})
        Me.cmb_date_2.Location = New System.Drawing.Point(489, 48)
        Me.cmb_date_2.Name = "cmb_date_2"
        Me.cmb_date_2.Size = New System.Drawing.Size(149, 24)
        Me.cmb_date_2.TabIndex = 8
        '
        'Label7
        '
        Me.Label7.Location = New System.Drawing.Point(440, 48)
        Me.Label7.Name = "Label7"
        Me.Label7.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label7.Size = New System.Drawing.Size(45, 23)
        Me.Label7.TabIndex = 182
        Me.Label7.Text = "を含む"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txt_item_2_value
        '
        Me.txt_item_2_value.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt_item_2_value.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txt_item_2_value.Location = New System.Drawing.Point(242, 48)
        Me.txt_item_2_value.MaxLength = 100
        Me.txt_item_2_value.Name = "txt_item_2_value"
        Me.txt_item_2_value.Size = New System.Drawing.Size(192, 23)
        Me.txt_item_2_value.TabIndex = 7
        '
        'Label8
        '
        Me.Label8.Location = New System.Drawing.Point(214, 48)
        Me.Label8.Name = "Label8"
        Me.Label8.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label8.Size = New System.Drawing.Size(28, 23)
        Me.Label8.TabIndex = 180
        Me.Label8.Text = "に"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'cmb_item_2
        '
        Me.cmb_item_2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmb_item_2.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cmb_item_2.FormattingEnabled = True
        Me.cmb_item_2.Items.AddRange(New Object() {"", "顧客名", "顧客名（カナ）", "顧客住所", "マンション名など(顧客)", "電話番号1", "物件名", "物件住所", "マンション名など(物件)", "共通ID", "紹介者名", "紹介者名（カナ）", "受付担当者", "営業担当者", "商談メモ", "次のアクション"})
        Me.cmb_item_2.Location = New System.Drawing.Point(19, 48)
        Me.cmb_item_2.Name = "cmb_item_2"
        Me.cmb_item_2.Size = New System.Drawing.Size(197, 24)
        Me.cmb_item_2.TabIndex = 6
        '
        'Label12
        '
        Me.Label12.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label12.Location = New System.Drawing.Point(862, 18)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(22, 23)
        Me.Label12.TabIndex = 178
        Me.Label12.Text = "日"
        Me.Label12.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label11
        '
        Me.Label11.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label11.Location = New System.Drawing.Point(800, 18)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(22, 23)
        Me.Label11.TabIndex = 5
        Me.Label11.Text = "月"
        Me.Label11.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label10
        '
        Me.Label10.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label10.Location = New System.Drawing.Point(732, 18)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(22, 23)
        Me.Label10.TabIndex = 176
        Me.Label10.Text = "年"
        Me.Label10.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'cmb_date1_day
        '
        Me.cmb_date1_day.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmb_date1_day.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cmb_date1_day.Items.AddRange(New Object() {"", "01", "02", "03", "04", "05", "06", "07", "08", "09", "10", "11", "12", "13", "14", "15", "16", "17", "18", "19", "20", "21", "22", "23", "24", "25", "26", "27", "28", "29", "30", "31"})
        Me.cmb_date1_day.Location = New System.Drawing.Point(822, 18)
        Me.cmb_date1_day.Name = "cmb_date1_day"
        Me.cmb_date1_day.Size = New System.Drawing.Size(39, 24)
        Me.cmb_date1_day.TabIndex = 5
        '
        'cmb_date1_month
        '
        Me.cmb_date1_month.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmb_date1_month.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cmb_date1_month.Items.AddRange(New Object() {"", "01", "02", "03", "04", "05", "06", "07", "08", "09", "10", "11", "12"})
        Me.cmb_date1_month.Location = New System.Drawing.Point(754, 18)
        Me.cmb_date1_month.Name = "cmb_date1_month"
        Me.cmb_date1_month.Size = New System.Drawing.Size(45, 24)
        Me.cmb_date1_month.TabIndex = 4
        '
        'cmb_date1_year
        '
        Me.cmb_date1_year.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmb_date1_year.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cmb_date1_year.Items.AddRange(New Object() {"1900", "1901", "1902", "1903", "1904", "1905", "1906", "1907", "1908", "1909", "1910", "1911", "1912", "1913", "1914", "1915", "1916", "1917", "1918", "1919", "1920", "1921", "1922", "1923", "1924", "1925", "1926", "1927", "1928", "1929", "1930", "1931", "1932", "1933", "1934", "1935", "1936", "1937", "1938", "1939", "1940", "1941", "1942", "1943", "1944", "1945", "1946", "1947", "1948", "1949", "1950", "1951", "1952", "1953", "1954", "1955", "1956", "1957", "1958", "1959", "1960", "1961", "1962", "1963", "1964", "1965", "1966", "1967", "1968", "1969", "1970", "1971", "1972", "1973", "1974", "1975", "1976", "1977", "1978", "1979", "1980", "1981", "1982", "1983", "1984", "1985", "1986", "1987", "1988", "1989", "1990", "1991", "1992", "1993", "1994", "1995", "1996", "1997", "1998", "1999", "2000", "2001", "2002", "2003", "2004", "2005", "2006", "2007"})
        Me.cmb_date1_year.Location = New System.Drawing.Point(668, 18)
        Me.cmb_date1_year.Name = "cmb_date1_year"
        Me.cmb_date1_year.Size = New System.Drawing.Size(63, 24)
        Me.cmb_date1_year.TabIndex = 3
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(644, 18)
        Me.Label2.Name = "Label2"
        Me.Label2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label2.Size = New System.Drawing.Size(18, 23)
        Me.Label2.TabIndex = 158
        Me.Label2.Text = "が"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'cmb_date_1
        '
        Me.cmb_date_1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmb_date_1.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cmb_date_1.FormattingEnabled = True
        Me.cmb_date_1.Items.AddRange(New Object() {"", "引合日", "見積日", "受注予定日", "受注日", "工事完了予定日", "逸注日", "中止日", "引渡日", "入金予定日１", "入金予定日２", "入金予定日３", "入金予定日４", "入金予定日５"})
        Me.cmb_date_1.Location = New System.Drawing.Point(489, 18)
        Me.cmb_date_1.Name = "cmb_date_1"
        Me.cmb_date_1.Size = New System.Drawing.Size(149, 24)
        Me.cmb_date_1.TabIndex = 2
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(440, 18)
        Me.Label1.Name = "Label1"
        Me.Label1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label1.Size = New System.Drawing.Size(45, 23)
        Me.Label1.TabIndex = 156
        Me.Label1.Text = "を含む"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txt_item_1_value
        '
        Me.txt_item_1_value.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt_item_1_value.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txt_item_1_value.Location = New System.Drawing.Point(242, 18)
        Me.txt_item_1_value.MaxLength = 100
        Me.txt_item_1_value.Name = "txt_item_1_value"
        Me.txt_item_1_value.Size = New System.Drawing.Size(192, 23)
        Me.txt_item_1_value.TabIndex = 1
        '
        'Label38
        '
        Me.Label38.Location = New System.Drawing.Point(214, 18)
        Me.Label38.Name = "Label38"
        Me.Label38.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label38.Size = New System.Drawing.Size(28, 23)
        Me.Label38.TabIndex = 154
        Me.Label38.Text = "に"
        Me.Label38.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'cmb_item_1
        '
        Me.cmb_item_1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmb_item_1.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cmb_item_1.FormattingEnabled = True
        Me.cmb_item_1.Items.AddRange(New Object() {"", "顧客名", "顧客名（カナ）", "顧客住所", "マンション名など(顧客)", "電話番号1", "物件名", "物件住所", "マンション名など(物件)", "共通ID", "紹介者名", "紹介者名（カナ）", "受付担当者", "営業担当者", "商談メモ", "次のアクション"})
        Me.cmb_item_1.Location = New System.Drawing.Point(19, 18)
        Me.cmb_item_1.Name = "cmb_item_1"
        Me.cmb_item_1.Size = New System.Drawing.Size(197, 24)
        Me.cmb_item_1.TabIndex = 0
        '
        'tab_search_list
        '
        Me.tab_search_list.Controls.Add(Me.tab_negotiations)
        Me.tab_search_list.Controls.Add(Me.tab_order)
        Me.tab_search_list.Controls.Add(Me.TabPage4)
        Me.tab_search_list.Controls.Add(Me.TabPage3)
        Me.tab_search_list.Controls.Add(Me.TabPage5)
        Me.tab_search_list.Location = New System.Drawing.Point(12, 281)
        Me.tab_search_list.Name = "tab_search_list"
        Me.tab_search_list.SelectedIndex = 0
        Me.tab_search_list.Size = New System.Drawing.Size(932, 404)
        Me.tab_search_list.TabIndex = 8
        '
        'tab_negotiations
        '
        Me.tab_negotiations.BackColor = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(170, Byte), Integer), CType(CType(150, Byte), Integer))
        Me.tab_negotiations.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.tab_negotiations.Controls.Add(Me.dg_negotiations)
        Me.tab_negotiations.Controls.Add(Me.lbl_nego_view_range)
        Me.tab_negotiations.Controls.Add(Me.lbl_nego_search_count)
        Me.tab_negotiations.Controls.Add(Me.lbl_search_count)
        Me.tab_negotiations.Controls.Add(Me.Label13)
        Me.tab_negotiations.Controls.Add(Me.Label9)
        Me.tab_negotiations.Controls.Add(Me.btn_negotiations_next)
        Me.tab_negotiations.Controls.Add(Me.btn_negotiations_back)
        Me.tab_negotiations.Location = New System.Drawing.Point(4, 21)
        Me.tab_negotiations.Name = "tab_negotiations"
        Me.tab_negotiations.Padding = New System.Windows.Forms.Padding(3)
        Me.tab_negotiations.Size = New System.Drawing.Size(924, 379)
        Me.tab_negotiations.TabIndex = 0
        Me.tab_negotiations.Text = "折衝中"
        '
        'dg_negotiations
        '
        Me.dg_negotiations.AllowUserToAddRows = False
        Me.dg_negotiations.AllowUserToDeleteRows = False
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle1.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle1.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        DataGridViewCellStyle1.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle1.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dg_negotiations.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle1
        Me.dg_negotiations.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dg_negotiations.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.col_detail, Me.col_del, Me.Column17, Me.col_receptionist_name, Me.col_salesman, Me.col_customer_name, Me.col_house_name, Me.Column13, Me.colCONSTRUCTION_FORM, Me.house_address, Me.col_phone, Me.col_inquiry_date, Me.Column10, Me.Column22, Me.col_business_cd, Me.col_customer_cd, Me.col_house_cd})
        Me.dg_negotiations.Location = New System.Drawing.Point(15, 23)
        Me.dg_negotiations.Name = "dg_negotiations"
        Me.dg_negotiations.ReadOnly = True
        Me.dg_negotiations.RowHeadersVisible = False
        Me.dg_negotiations.RowTemplate.Height = 21
        Me.dg_negotiations.Size = New System.Drawing.Size(896, 353)
        Me.dg_negotiations.TabIndex = 0
        '
        'col_detail
        '
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle2.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle2.NullValue = "詳細"
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.Color.Black
        Me.col_detail.DefaultCellStyle = DataGridViewCellStyle2
        Me.col_detail.Frozen = True
        Me.col_detail.HeaderText = "詳細"
        Me.col_detail.Name = "col_detail"
        Me.col_detail.ReadOnly = True
        Me.col_detail.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.col_detail.Text = "詳細"
        Me.col_detail.Width = 60
        '
        'col_del
        '
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle3.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle3.ForeColor = System.Drawing.Color.Red
        DataGridViewCellStyle3.NullValue = "削除する"
        DataGridViewCellStyle3.SelectionBackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle3.SelectionForeColor = System.Drawing.Color.Red
        Me.col_del.DefaultCellStyle = DataGridViewCellStyle3
        Me.col_del.Frozen = True
        Me.col_del.HeaderText = "削除"
        Me.col_del.Name = "col_del"
        Me.col_del.ReadOnly = True
        Me.col_del.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.col_del.Text = "削除する"
        Me.col_del.Width = 60
        '
        'Column17
        '
        Me.Column17.DataPropertyName = "RANK"
        DataGridViewCellStyle4.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle4.BackColor = System.Drawing.Color.White
        DataGridViewCellStyle4.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle4.SelectionBackColor = System.Drawing.Color.White
        DataGridViewCellStyle4.SelectionForeColor = System.Drawing.Color.Black
        Me.Column17.DefaultCellStyle = DataGridViewCellStyle4
        Me.Column17.FillWeight = 60.0!
        Me.Column17.HeaderText = "ランク"
        Me.Column17.Name = "Column17"
        Me.Column17.ReadOnly = True
        Me.Column17.Width = 45
        '
        'col_receptionist_name
        '
        Me.col_receptionist_name.DataPropertyName = "RECEPTIONIST_NAME"
        DataGridViewCellStyle5.SelectionBackColor = System.Drawing.Color.White
        DataGridViewCellStyle5.SelectionForeColor = System.Drawing.Color.Black
        Me.col_receptionist_name.DefaultCellStyle = DataGridViewCellStyle5
        Me.col_receptionist_name.HeaderText = "受付担当者名"
        Me.col_receptionist_name.Name = "col_receptionist_name"
        Me.col_receptionist_name.ReadOnly = True
        Me.col_receptionist_name.Width = 90
        '
        'col_salesman
        '
        Me.col_salesman.DataPropertyName = "SALESMAN_NAME"
        DataGridViewCellStyle6.BackColor = System.Drawing.Color.White
        DataGridViewCellStyle6.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle6.SelectionBackColor = System.Drawing.Color.White
        DataGridViewCellStyle6.SelectionForeColor = System.Drawing.Color.Black
        Me.col_salesman.DefaultCellStyle = DataGridViewCellStyle6
        Me.col_salesman.HeaderText = "営業担当者名"
        Me.col_salesman.Name = "col_salesman"
        Me.col_salesman.ReadOnly = True
        Me.col_salesman.Width = 90
        '
        'col_customer_name
        '
        Me.col_customer_name.DataPropertyName = "CUSTOMER_NAME"
        DataGridViewCellStyle7.SelectionBackColor = System.Drawing.Color.White
        DataGridViewCellStyle7.SelectionForeColor = System.Drawing.Color.Black
        Me.col_customer_name.DefaultCellStyle = DataGridViewCellStyle7
        Me.col_customer_name.HeaderText = "顧客名"
        Me.col_customer_name.Name = "col_customer_name"
        Me.col_customer_name.ReadOnly = True
        '
        'col_house_name
        '
        Me.col_house_name.DataPropertyName = "HOUSE_NAME"
        DataGridViewCellStyle8.SelectionBackColor = System.Drawing.Color.White
        DataGridViewCellStyle8.SelectionForeColor = System.Drawing.Color.Black
        Me.col_house_name.DefaultCellStyle = DataGridViewCellStyle8
        Me.col_house_name.HeaderText = "物件名"
        Me.col_house_name.Name = "col_house_name"
        Me.col_house_name.ReadOnly = True
        Me.col_house_name.Width = 200
        '
        'Column13
        '
        Me.Column13.DataPropertyName = "CONSTRUCTION_NAME"
        DataGridViewCellStyle9.BackColor = System.Drawing.Color.White
        DataGridViewCellStyle9.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle9.SelectionBackColor = System.Drawing.Color.White
        DataGridViewCellStyle9.SelectionForeColor = System.Drawing.Color.Black
        Me.Column13.DefaultCellStyle = DataGridViewCellStyle9
        Me.Column13.HeaderText = "工事名"
        Me.Column13.Name = "Column13"
        Me.Column13.ReadOnly = True
        '
        'colCONSTRUCTION_FORM
        '
        Me.colCONSTRUCTION_FORM.DataPropertyName = "CONSTRUCTION_FORM"
        Me.colCONSTRUCTION_FORM.HeaderText = "工事形態"
        Me.colCONSTRUCTION_FORM.Name = "colCONSTRUCTION_FORM"
        Me.colCONSTRUCTION_FORM.ReadOnly = True
        '
        'house_address
        '
        Me.house_address.DataPropertyName = "HOUSE_ADDRESS"
        Me.house_address.HeaderText = "住所"
        Me.house_address.Name = "house_address"
        Me.house_address.ReadOnly = True
        Me.house_address.Width = 280
        '
        'col_phone
        '
        Me.col_phone.DataPropertyName = "PHONE"
        DataGridViewCellStyle10.SelectionBackColor = System.Drawing.Color.White
        DataGridViewCellStyle10.SelectionForeColor = System.Drawing.Color.Black
        Me.col_phone.DefaultCellStyle = DataGridViewCellStyle10
        Me.col_phone.HeaderText = "電話番号1"
        Me.col_phone.Name = "col_phone"
        Me.col_phone.ReadOnly = True
        '
        'col_inquiry_date
        '
        Me.col_inquiry_date.DataPropertyName = "RECEPTIONIST_DATE"
        DataGridViewCellStyle11.SelectionBackColor = System.Drawing.Color.White
        DataGridViewCellStyle11.SelectionForeColor = System.Drawing.Color.Black
        Me.col_inquiry_date.DefaultCellStyle = DataGridViewCellStyle11
        Me.col_inquiry_date.HeaderText = "引合日"
        Me.col_inquiry_date.Name = "col_inquiry_date"
        Me.col_inquiry_date.ReadOnly = True
        Me.col_inquiry_date.Width = 80
        '
        'Column10
        '
        Me.Column10.DataPropertyName = "ESTIMATE_MONEY"
        DataGridViewCellStyle12.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle12.BackColor = System.Drawing.Color.White
        DataGridViewCellStyle12.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle12.Format = "##,#0"
        DataGridViewCellStyle12.NullValue = Nothing
        DataGridViewCellStyle12.SelectionBackColor = System.Drawing.Color.White
        DataGridViewCellStyle12.SelectionForeColor = System.Drawing.Color.Black
        Me.Column10.DefaultCellStyle = DataGridViewCellStyle12
        Me.Column10.HeaderText = "見積金額"
        Me.Column10.Name = "Column10"
        Me.Column10.ReadOnly = True
        '
        'Column22
        '
        Me.Column22.DataPropertyName = "COMMON_ID"
        DataGridViewCellStyle13.BackColor = System.Drawing.Color.White
        DataGridViewCellStyle13.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle13.SelectionBackColor = System.Drawing.Color.White
        DataGridViewCellStyle13.SelectionForeColor = System.Drawing.Color.Black
        Me.Column22.DefaultCellStyle = DataGridViewCellStyle13
        Me.Column22.HeaderText = "共通ID"
        Me.Column22.Name = "Column22"
        Me.Column22.ReadOnly = True
        '
        'col_business_cd
        '
        Me.col_business_cd.DataPropertyName = "BUSINESS_CD"
        Me.col_business_cd.HeaderText = "業務コード"
        Me.col_business_cd.Name = "col_business_cd"
        Me.col_business_cd.ReadOnly = True
        Me.col_business_cd.Visible = False
        '
        'col_customer_cd
        '
        Me.col_customer_cd.DataPropertyName = "CUSTOMER_CD"
        Me.col_customer_cd.HeaderText = "顧客コード"
        Me.col_customer_cd.Name = "col_customer_cd"
        Me.col_customer_cd.ReadOnly = True
        Me.col_customer_cd.Visible = False
        '
        'col_house_cd
        '
        Me.col_house_cd.DataPropertyName = "HOUSE_CD"
        Me.col_house_cd.HeaderText = "物件コード"
        Me.col_house_cd.Name = "col_house_cd"
        Me.col_house_cd.ReadOnly = True
        Me.col_house_cd.Visible = False
        '
        'lbl_nego_view_range
        '
        Me.lbl_nego_view_range.Location = New System.Drawing.Point(546, 26)
        Me.lbl_nego_view_range.Name = "lbl_nego_view_range"
        Me.lbl_nego_view_range.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbl_nego_view_range.Size = New System.Drawing.Size(98, 17)
        Me.lbl_nego_view_range.TabIndex = 233
        Me.lbl_nego_view_range.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbl_nego_search_count
        '
        Me.lbl_nego_search_count.Location = New System.Drawing.Point(546, 4)
        Me.lbl_nego_search_count.Name = "lbl_nego_search_count"
        Me.lbl_nego_search_count.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbl_nego_search_count.Size = New System.Drawing.Size(98, 17)
        Me.lbl_nego_search_count.TabIndex = 232
        Me.lbl_nego_search_count.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbl_search_count
        '
        Me.lbl_search_count.AutoSize = True
        Me.lbl_search_count.Location = New System.Drawing.Point(540, 15)
        Me.lbl_search_count.Name = "lbl_search_count"
        Me.lbl_search_count.Size = New System.Drawing.Size(0, 12)
        Me.lbl_search_count.TabIndex = 10
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Location = New System.Drawing.Point(481, 28)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(59, 12)
        Me.Label13.TabIndex = 8
        Me.Label13.Text = "表示範囲："
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(481, 6)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(59, 12)
        Me.Label9.TabIndex = 7
        Me.Label9.Text = "検索件数："
        '
        'btn_negotiations_next
        '
        Me.btn_negotiations_next.BackColor = System.Drawing.Color.Gainsboro
        Me.btn_negotiations_next.Location = New System.Drawing.Point(812, 6)
        Me.btn_negotiations_next.Name = "btn_negotiations_next"
        Me.btn_negotiations_next.Size = New System.Drawing.Size(102, 30)
        Me.btn_negotiations_next.TabIndex = 6
        Me.btn_negotiations_next.Text = "次へ（非表示）"
        Me.btn_negotiations_next.UseVisualStyleBackColor = False
        '
        'btn_negotiations_back
        '
        Me.btn_negotiations_back.BackColor = System.Drawing.Color.Gainsboro
        Me.btn_negotiations_back.Enabled = False
        Me.btn_negotiations_back.Location = New System.Drawing.Point(693, 6)
        Me.btn_negotiations_back.Name = "btn_negotiations_back"
        Me.btn_negotiations_back.Size = New System.Drawing.Size(102, 30)
        Me.btn_negotiations_back.TabIndex = 5
        Me.btn_negotiations_back.Text = "前へ（非表示）"
        Me.btn_negotiations_back.UseVisualStyleBackColor = False
        '
        'tab_order
        '
        Me.tab_order.BackColor = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(170, Byte), Integer), CType(CType(150, Byte), Integer))
        Me.tab_order.Controls.Add(Me.dg_order)
        Me.tab_order.Controls.Add(Me.lbl_order_view_range)
        Me.tab_order.Controls.Add(Me.lbl_order_search_count)
        Me.tab_order.Controls.Add(Me.Label16)
        Me.tab_order.Controls.Add(Me.Label17)
        Me.tab_order.Controls.Add(Me.btn_order_next)
        Me.tab_order.Controls.Add(Me.btn_order_back)
        Me.tab_order.Location = New System.Drawing.Point(4, 21)
        Me.tab_order.Name = "tab_order"
        Me.tab_order.Padding = New System.Windows.Forms.Padding(3)
        Me.tab_order.Size = New System.Drawing.Size(924, 379)
        Me.tab_order.TabIndex = 1
        Me.tab_order.Text = "受注"
        '
        'dg_order
        '
        Me.dg_order.AllowUserToAddRows = False
        Me.dg_order.AllowUserToDeleteRows = False
        DataGridViewCellStyle14.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle14.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle14.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        DataGridViewCellStyle14.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle14.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle14.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle14.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dg_order.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle14
        Me.dg_order.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dg_order.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.col_order_detail, Me.col_order_del, Me.Column1, Me.col_, Me.col_order_salesman, Me.DataGridViewTextBoxColumn2, Me.DataGridViewTextBoxColumn3, Me.Column14, Me.colOrderCONSTRUCTION_FORM, Me.col_order_house_address, Me.DataGridViewTextBoxColumn4, Me.DataGridViewTextBoxColumn5, Me.Column7, Me.Column3, Me.Column23, Me.col_order_business_cd, Me.col_order_customer_cd})
        Me.dg_order.Location = New System.Drawing.Point(15, 23)
        Me.dg_order.Name = "dg_order"
        Me.dg_order.ReadOnly = True
        Me.dg_order.RowHeadersVisible = False
        Me.dg_order.RowTemplate.Height = 21
        Me.dg_order.Size = New System.Drawing.Size(896, 353)
        Me.dg_order.TabIndex = 1
        '
        'col_order_detail
        '
        DataGridViewCellStyle15.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle15.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle15.NullValue = "詳細"
        DataGridViewCellStyle15.SelectionBackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle15.SelectionForeColor = System.Drawing.Color.Black
        Me.col_order_detail.DefaultCellStyle = DataGridViewCellStyle15
        Me.col_order_detail.Frozen = True
        Me.col_order_detail.HeaderText = "詳細"
        Me.col_order_detail.Name = "col_order_detail"
        Me.col_order_detail.ReadOnly = True
        Me.col_order_detail.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.col_order_detail.Text = "詳細"
        Me.col_order_detail.Width = 60
        '
        'col_order_del
        '
        DataGridViewCellStyle16.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle16.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle16.ForeColor = System.Drawing.Color.Red
        DataGridViewCellStyle16.NullValue = "削除する"
        DataGridViewCellStyle16.SelectionBackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle16.SelectionForeColor = System.Drawing.Color.Red
        Me.col_order_del.DefaultCellStyle = DataGridViewCellStyle16
        Me.col_order_del.Frozen = True
        Me.col_order_del.HeaderText = "削除"
        Me.col_order_del.Name = "col_order_del"
        Me.col_order_del.ReadOnly = True
        Me.col_order_del.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.col_order_del.Text = "削除する"
        Me.col_order_del.Width = 60
        '
        'Column1
        '
        Me.Column1.DataPropertyName = "RANK"
        DataGridViewCellStyle17.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle17.SelectionBackColor = System.Drawing.Color.White
        DataGridViewCellStyle17.SelectionForeColor = System.Drawing.Color.Black
        Me.Column1.DefaultCellStyle = DataGridViewCellStyle17
        Me.Column1.HeaderText = "ランク"
        Me.Column1.Name = "Column1"
        Me.Column1.ReadOnly = True
        Me.Column1.Width = 60
        '
        'col_
        '
        Me.col_.DataPropertyName = "RECEPTIONIST_NAME"
        DataGridViewCellStyle18.SelectionBackColor = System.Drawing.Color.White
        DataGridViewCellStyle18.SelectionForeColor = System.Drawing.Color.Black
        Me.col_.DefaultCellStyle = DataGridViewCellStyle18
        Me.col_.HeaderText = "受付担当者名"
        Me.col_.Name = "col_"
        Me.col_.ReadOnly = True
        Me.col_.Width = 110
        '
        'col_order_salesman
        '
        Me.col_order_salesman.DataPropertyName = "SALESMAN_NAME"
        DataGridViewCellStyle19.BackColor = System.Drawing.Color.White
        DataGridViewCellStyle19.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle19.SelectionBackColor = System.Drawing.Color.White
        DataGridViewCellStyle19.SelectionForeColor = System.Drawing.Color.Black
        Me.col_order_salesman.DefaultCellStyle = DataGridViewCellStyle19
        Me.col_order_salesman.HeaderText = "営業担当者名"
        Me.col_order_salesman.Name = "col_order_salesman"
        Me.col_order_salesman.ReadOnly = True
        Me.col_order_salesman.Width = 110
        '
        'DataGridViewTextBoxColumn2
        '
        Me.DataGridViewTextBoxColumn2.DataPropertyName = "CUSTOMER_NAME"
        DataGridViewCellStyle20.SelectionBackColor = System.Drawing.Color.White
        DataGridViewCellStyle20.SelectionForeColor = System.Drawing.Color.Black
        Me.DataGridViewTextBoxColumn2.DefaultCellStyle = DataGridViewCellStyle20
        Me.DataGridViewTextBoxColumn2.HeaderText = "顧客名"
        Me.DataGridViewTextBoxColumn2.Name = "DataGridViewTextBoxColumn2"
        Me.DataGridViewTextBoxColumn2.ReadOnly = True
        Me.DataGridViewTextBoxColumn2.Width = 120
        '
        'DataGridViewTextBoxColumn3
        '
        Me.DataGridViewTextBoxColumn3.DataPropertyName = "HOUSE_NAME"
        DataGridViewCellStyle21.SelectionBackColor = System.Drawing.Color.White
        DataGridViewCellStyle21.SelectionForeColor = System.Drawing.Color.Black
        Me.DataGridViewTextBoxColumn3.DefaultCellStyle = DataGridViewCellStyle21
        Me.DataGridViewTextBoxColumn3.HeaderText = "物件名"
        Me.DataGridViewTextBoxColumn3.Name = "DataGridViewTextBoxColumn3"
        Me.DataGridViewTextBoxColumn3.ReadOnly = True
        Me.DataGridViewTextBoxColumn3.Width = 140
        '
        'Column14
        '
        Me.Column14.DataPropertyName = "CONSTRUCTION_NAME"
        DataGridViewCellStyle22.BackColor = System.Drawing.Color.White
        DataGridViewCellStyle22.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle22.SelectionBackColor = System.Drawing.Color.White
        DataGridViewCellStyle22.SelectionForeColor = System.Drawing.Color.Black
        Me.Column14.DefaultCellStyle = DataGridViewCellStyle22
        Me.Column14.HeaderText = "工事名"
        Me.Column14.Name = "Column14"
        Me.Column14.ReadOnly = True
        '
        'colOrderCONSTRUCTION_FORM
        '
        Me.colOrderCONSTRUCTION_FORM.DataPropertyName = "CONSTRUCTION_FORM"
        Me.colOrderCONSTRUCTION_FORM.HeaderText = "工事形態"
        Me.colOrderCONSTRUCTION_FORM.Name = "colOrderCONSTRUCTION_FORM"
        Me.colOrderCONSTRUCTION_FORM.ReadOnly = True
        '
        'col_order_house_address
        '
        Me.col_order_house_address.DataPropertyName = "HOUSE_ADDRESS"
        Me.col_order_house_address.HeaderText = "住所"
        Me.col_order_house_address.Name = "col_order_house_address"
        Me.col_order_house_address.ReadOnly = True
        Me.col_order_house_address.Width = 200
        '
        'DataGridViewTextBoxColumn4
        '
        Me.DataGridViewTextBoxColumn4.DataPropertyName = "PHONE"
        DataGridViewCellStyle23.SelectionBackColor = System.Drawing.Color.White
        DataGridViewCellStyle23.SelectionForeColor = System.Drawing.Color.Black
        Me.DataGridViewTextBoxColumn4.DefaultCellStyle = DataGridViewCellStyle23
        Me.DataGridViewTextBoxColumn4.HeaderText = "電話番号1"
        Me.DataGridViewTextBoxColumn4.Name = "DataGridViewTextBoxColumn4"
        Me.DataGridViewTextBoxColumn4.ReadOnly = True
        '
        'DataGridViewTextBoxColumn5
        '
        Me.DataGridViewTextBoxColumn5.DataPropertyName = "RECEPTIONIST_DATE"
        DataGridViewCellStyle24.SelectionBackColor = System.Drawing.Color.White
        DataGridViewCellStyle24.SelectionForeColor = System.Drawing.Color.Black
        Me.DataGridViewTextBoxColumn5.DefaultCellStyle = DataGridViewCellStyle24
        Me.DataGridViewTextBoxColumn5.HeaderText = "引合日"
        Me.DataGridViewTextBoxColumn5.Name = "DataGridViewTextBoxColumn5"
        Me.DataGridViewTextBoxColumn5.ReadOnly = True
        Me.DataGridViewTextBoxColumn5.Width = 70
        '
        'Column7
        '
        Me.Column7.DataPropertyName = "ORDER_DATE"
        DataGridViewCellStyle25.SelectionBackColor = System.Drawing.Color.White
        DataGridViewCellStyle25.SelectionForeColor = System.Drawing.Color.Black
        Me.Column7.DefaultCellStyle = DataGridViewCellStyle25
        Me.Column7.HeaderText = "受注日"
        Me.Column7.Name = "Column7"
        Me.Column7.ReadOnly = True
        Me.Column7.Width = 70
        '
        'Column3
        '
        Me.Column3.DataPropertyName = "ESTIMATE_MONEY"
        DataGridViewCellStyle26.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle26.BackColor = System.Drawing.Color.White
        DataGridViewCellStyle26.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle26.Format = "##,#0"
        DataGridViewCellStyle26.SelectionBackColor = System.Drawing.Color.White
        DataGridViewCellStyle26.SelectionForeColor = System.Drawing.Color.Black
        Me.Column3.DefaultCellStyle = DataGridViewCellStyle26
        Me.Column3.HeaderText = "見積金額"
        Me.Column3.Name = "Column3"
        Me.Column3.ReadOnly = True
        '
        'Column23
        '
        Me.Column23.DataPropertyName = "COMMON_ID"
        DataGridViewCellStyle27.BackColor = System.Drawing.Color.White
        DataGridViewCellStyle27.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle27.SelectionBackColor = System.Drawing.Color.White
        DataGridViewCellStyle27.SelectionForeColor = System.Drawing.Color.Black
        Me.Column23.DefaultCellStyle = DataGridViewCellStyle27
        Me.Column23.HeaderText = "共通ID"
        Me.Column23.Name = "Column23"
        Me.Column23.ReadOnly = True
        '
        'col_order_business_cd
        '
        Me.col_order_business_cd.DataPropertyName = "BUSINESS_CD"
        Me.col_order_business_cd.HeaderText = "業務コード"
        Me.col_order_business_cd.Name = "col_order_business_cd"
        Me.col_order_business_cd.ReadOnly = True
        Me.col_order_business_cd.Visible = False
        '
        'col_order_customer_cd
        '
        Me.col_order_customer_cd.DataPropertyName = "CUSTOMER_CD"
        Me.col_order_customer_cd.HeaderText = "顧客コード"
        Me.col_order_customer_cd.Name = "col_order_customer_cd"
        Me.col_order_customer_cd.ReadOnly = True
        Me.col_order_customer_cd.Visible = False
        '
        'lbl_order_view_range
        '
        Me.lbl_order_view_range.Location = New System.Drawing.Point(546, 26)
        Me.lbl_order_view_range.Name = "lbl_order_view_range"
        Me.lbl_order_view_range.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbl_order_view_range.Size = New System.Drawing.Size(98, 17)
        Me.lbl_order_view_range.TabIndex = 237
        Me.lbl_order_view_range.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbl_order_search_count
        '
        Me.lbl_order_search_count.Location = New System.Drawing.Point(546, 4)
        Me.lbl_order_search_count.Name = "lbl_order_search_count"
        Me.lbl_order_search_count.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbl_order_search_count.Size = New System.Drawing.Size(98, 17)
        Me.lbl_order_search_count.TabIndex = 236
        Me.lbl_order_search_count.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Location = New System.Drawing.Point(481, 28)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(59, 12)
        Me.Label16.TabIndex = 235
        Me.Label16.Text = "表示範囲："
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Location = New System.Drawing.Point(481, 6)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(59, 12)
        Me.Label17.TabIndex = 234
        Me.Label17.Text = "検索件数："
        '
        'btn_order_next
        '
        Me.btn_order_next.BackColor = System.Drawing.Color.Gainsboro
        Me.btn_order_next.Location = New System.Drawing.Point(812, 6)
        Me.btn_order_next.Name = "btn_order_next"
        Me.btn_order_next.Size = New System.Drawing.Size(102, 30)
        Me.btn_order_next.TabIndex = 8
        Me.btn_order_next.Text = "次へ"
        Me.btn_order_next.UseVisualStyleBackColor = False
        '
        'btn_order_back
        '
        Me.btn_order_back.BackColor = System.Drawing.Color.Gainsboro
        Me.btn_order_back.Location = New System.Drawing.Point(693, 6)
        Me.btn_order_back.Name = "btn_order_back"
        Me.btn_order_back.Size = New System.Drawing.Size(102, 30)
        Me.btn_order_back.TabIndex = 7
        Me.btn_order_back.Text = "前へ"
        Me.btn_order_back.UseVisualStyleBackColor = False
        '
        'TabPage4
        '
        Me.TabPage4.BackColor = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(170, Byte), Integer), CType(CType(150, Byte), Integer))
        Me.TabPage4.Controls.Add(Me.dg_delivery)
        Me.TabPage4.Controls.Add(Me.lbl_delivery_view_range)
        Me.TabPage4.Controls.Add(Me.lbl_delivery_search_count)
        Me.TabPage4.Controls.Add(Me.Label18)
        Me.TabPage4.Controls.Add(Me.Label19)
        Me.TabPage4.Controls.Add(Me.btn_delivery_next)
        Me.TabPage4.Controls.Add(Me.btn_delivery_back)
        Me.TabPage4.Location = New System.Drawing.Point(4, 21)
        Me.TabPage4.Name = "TabPage4"
        Me.TabPage4.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage4.Size = New System.Drawing.Size(924, 379)
        Me.TabPage4.TabIndex = 3
        Me.TabPage4.Text = "引渡し済"
        '
        'dg_delivery
        '
        Me.dg_delivery.AllowUserToAddRows = False
        Me.dg_delivery.AllowUserToDeleteRows = False
        DataGridViewCellStyle28.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle28.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle28.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        DataGridViewCellStyle28.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle28.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle28.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle28.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dg_delivery.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle28
        Me.dg_delivery.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dg_delivery.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.col_delivery_detail, Me.col_delivery_del, Me.Column6, Me.DataGridViewTextBoxColumn14, Me.col_delivery_salesman, Me.DataGridViewTextBoxColumn15, Me.DataGridViewTextBoxColumn16, Me.Column15, Me.Column19, Me.col_delivery_house_address, Me.DataGridViewTextBoxColumn17, Me.DataGridViewTextBoxColumn18, Me.Column8, Me.DataGridViewTextBoxColumn19, Me.Column11, Me.Column24, Me.col_delivery_business_cd, Me.col_delivery_customer_cd})
        Me.dg_delivery.Location = New System.Drawing.Point(15, 23)
        Me.dg_delivery.Name = "dg_delivery"
        Me.dg_delivery.ReadOnly = True
        Me.dg_delivery.RowHeadersVisible = False
        Me.dg_delivery.RowTemplate.Height = 21
        Me.dg_delivery.Size = New System.Drawing.Size(896, 353)
        Me.dg_delivery.TabIndex = 3
        '
        'col_delivery_detail
        '
        DataGridViewCellStyle29.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle29.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle29.NullValue = "詳細"
        DataGridViewCellStyle29.SelectionBackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle29.SelectionForeColor = System.Drawing.Color.Black
        Me.col_delivery_detail.DefaultCellStyle = DataGridViewCellStyle29
        Me.col_delivery_detail.Frozen = True
        Me.col_delivery_detail.HeaderText = "詳細"
        Me.col_delivery_detail.Name = "col_delivery_detail"
        Me.col_delivery_detail.ReadOnly = True
        Me.col_delivery_detail.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.col_delivery_detail.Text = "詳細"
        Me.col_delivery_detail.Width = 60
        '
        'col_delivery_del
        '
        DataGridViewCellStyle30.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle30.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle30.ForeColor = System.Drawing.Color.Red
        DataGridViewCellStyle30.NullValue = "削除する"
        DataGridViewCellStyle30.SelectionBackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle30.SelectionForeColor = System.Drawing.Color.Red
        Me.col_delivery_del.DefaultCellStyle = DataGridViewCellStyle30
        Me.col_delivery_del.Frozen = True
        Me.col_delivery_del.HeaderText = "削除"
        Me.col_delivery_del.Name = "col_delivery_del"
        Me.col_delivery_del.ReadOnly = True
        Me.col_delivery_del.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.col_delivery_del.Text = "削除する"
        Me.col_delivery_del.Width = 60
        '
        'Column6
        '
        Me.Column6.DataPropertyName = "RANK"
        DataGridViewCellStyle31.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle31.SelectionBackColor = System.Drawing.Color.White
        DataGridViewCellStyle31.SelectionForeColor = System.Drawing.Color.Black
        Me.Column6.DefaultCellStyle = DataGridViewCellStyle31
        Me.Column6.HeaderText = "ランク"
        Me.Column6.Name = "Column6"
        Me.Column6.ReadOnly = True
        Me.Column6.Width = 60
        '
        'DataGridViewTextBoxColumn14
        '
        Me.DataGridViewTextBoxColumn14.DataPropertyName = "RECEPTIONIST_NAME"
        DataGridViewCellStyle32.SelectionBackColor = System.Drawing.Color.White
        DataGridViewCellStyle32.SelectionForeColor = System.Drawing.Color.Black
        Me.DataGridViewTextBoxColumn14.DefaultCellStyle = DataGridViewCellStyle32
        Me.DataGridViewTextBoxColumn14.HeaderText = "受付担当者名"
        Me.DataGridViewTextBoxColumn14.Name = "DataGridViewTextBoxColumn14"
        Me.DataGridViewTextBoxColumn14.ReadOnly = True
        Me.DataGridViewTextBoxColumn14.Width = 110
        '
        'col_delivery_salesman
        '
        Me.col_delivery_salesman.DataPropertyName = "SALESMAN_NAME"
        DataGridViewCellStyle33.BackColor = System.Drawing.Color.White
        DataGridViewCellStyle33.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle33.SelectionBackColor = System.Drawing.Color.White
        DataGridViewCellStyle33.SelectionForeColor = System.Drawing.Color.Black
        Me.col_delivery_salesman.DefaultCellStyle = DataGridViewCellStyle33
        Me.col_delivery_salesman.HeaderText = "営業担当者名"
        Me.col_delivery_salesman.Name = "col_delivery_salesman"
        Me.col_delivery_salesman.ReadOnly = True
        Me.col_delivery_salesman.Width = 110
        '
        'DataGridViewTextBoxColumn15
        '
        Me.DataGridViewTextBoxColumn15.DataPropertyName = "CUSTOMER_NAME"
        DataGridViewCellStyle34.SelectionBackColor = System.Drawing.Color.White
        DataGridViewCellStyle34.SelectionForeColor = System.Drawing.Color.Black
        Me.DataGridViewTextBoxColumn15.DefaultCellStyle = DataGridViewCellStyle34
        Me.DataGridViewTextBoxColumn15.HeaderText = "顧客名"
        Me.DataGridViewTextBoxColumn15.Name = "DataGridViewTextBoxColumn15"
        Me.DataGridViewTextBoxColumn15.ReadOnly = True
        Me.DataGridViewTextBoxColumn15.Width = 120
        '
        'DataGridViewTextBoxColumn16
        '
        Me.DataGridViewTextBoxColumn16.DataPropertyName = "HOUSE_NAME"
        DataGridViewCellStyle35.SelectionBackColor = System.Drawing.Color.White
        DataGridViewCellStyle35.SelectionForeColor = System.Drawing.Color.Black
        Me.DataGridViewTextBoxColumn16.DefaultCellStyle = DataGridViewCellStyle35
        Me.DataGridViewTextBoxColumn16.HeaderText = "物件名"
        Me.DataGridViewTextBoxColumn16.Name = "DataGridViewTextBoxColumn16"
        Me.DataGridViewTextBoxColumn16.ReadOnly = True
        Me.DataGridViewTextBoxColumn16.Width = 140
        '
        'Column15
        '
        Me.Column15.DataPropertyName = "CONSTRUCTION_NAME"
        DataGridViewCellStyle36.BackColor = System.Drawing.Color.White
        DataGridViewCellStyle36.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle36.SelectionBackColor = System.Drawing.Color.White
        DataGridViewCellStyle36.SelectionForeColor = System.Drawing.Color.Black
        Me.Column15.DefaultCellStyle = DataGridViewCellStyle36
        Me.Column15.HeaderText = "工事名"
        Me.Column15.Name = "Column15"
        Me.Column15.ReadOnly = True
        '
        'Column19
        '
        Me.Column19.DataPropertyName = "CONSTRUCTION_FORM"
        Me.Column19.HeaderText = "工事形態"
        Me.Column19.Name = "Column19"
        Me.Column19.ReadOnly = True
        '
        'col_delivery_house_address
        '
        Me.col_delivery_house_address.DataPropertyName = "HOUSE_ADDRESS"
        Me.col_delivery_house_address.HeaderText = "住所"
        Me.col_delivery_house_address.Name = "col_delivery_house_address"
        Me.col_delivery_house_address.ReadOnly = True
        Me.col_delivery_house_address.Width = 200
        '
        'DataGridViewTextBoxColumn17
        '
        Me.DataGridViewTextBoxColumn17.DataPropertyName = "PHONE"
        DataGridViewCellStyle37.SelectionBackColor = System.Drawing.Color.White
        DataGridViewCellStyle37.SelectionForeColor = System.Drawing.Color.Black
        Me.DataGridViewTextBoxColumn17.DefaultCellStyle = DataGridViewCellStyle37
        Me.DataGridViewTextBoxColumn17.HeaderText = "電話番号1"
        Me.DataGridViewTextBoxColumn17.Name = "DataGridViewTextBoxColumn17"
        Me.DataGridViewTextBoxColumn17.ReadOnly = True
        Me.DataGridViewTextBoxColumn17.Width = 90
        '
        'DataGridViewTextBoxColumn18
        '
        Me.DataGridViewTextBoxColumn18.DataPropertyName = "RECEPTIONIST_DATE"
        DataGridViewCellStyle38.SelectionBackColor = System.Drawing.Color.White
        DataGridViewCellStyle38.SelectionForeColor = System.Drawing.Color.Black
        Me.DataGridViewTextBoxColumn18.DefaultCellStyle = DataGridViewCellStyle38
        Me.DataGridViewTextBoxColumn18.HeaderText = "引合日"
        Me.DataGridViewTextBoxColumn18.Name = "DataGridViewTextBoxColumn18"
        Me.DataGridViewTextBoxColumn18.ReadOnly = True
        Me.DataGridViewTextBoxColumn18.Width = 70
        '
        'Column8
        '
        Me.Column8.DataPropertyName = "ORDER_DATE"
        DataGridViewCellStyle39.SelectionBackColor = System.Drawing.Color.White
        DataGridViewCellStyle39.SelectionForeColor = System.Drawing.Color.Black
        Me.Column8.DefaultCellStyle = DataGridViewCellStyle39
        Me.Column8.HeaderText = "受注日"
        Me.Column8.Name = "Column8"
        Me.Column8.ReadOnly = True
        Me.Column8.Width = 70
        '
        'DataGridViewTextBoxColumn19
        '
        Me.DataGridViewTextBoxColumn19.DataPropertyName = "DELIVERY_DATE"
        DataGridViewCellStyle40.SelectionBackColor = System.Drawing.Color.White
        DataGridViewCellStyle40.SelectionForeColor = System.Drawing.Color.Black
        Me.DataGridViewTextBoxColumn19.DefaultCellStyle = DataGridViewCellStyle40
        Me.DataGridViewTextBoxColumn19.HeaderText = "引渡し日"
        Me.DataGridViewTextBoxColumn19.Name = "DataGridViewTextBoxColumn19"
        Me.DataGridViewTextBoxColumn19.ReadOnly = True
        Me.DataGridViewTextBoxColumn19.Width = 80
        '
        'Column11
        '
        Me.Column11.DataPropertyName = "ESTIMATE_MONEY"
        DataGridViewCellStyle41.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle41.BackColor = System.Drawing.Color.White
        DataGridViewCellStyle41.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle41.Format = "##,#0"
        DataGridViewCellStyle41.SelectionBackColor = System.Drawing.Color.White
        DataGridViewCellStyle41.SelectionForeColor = System.Drawing.Color.Black
        Me.Column11.DefaultCellStyle = DataGridViewCellStyle41
        Me.Column11.HeaderText = "見積金額"
        Me.Column11.Name = "Column11"
        Me.Column11.ReadOnly = True
        '
        'Column24
        '
        Me.Column24.DataPropertyName = "COMMON_ID"
        DataGridViewCellStyle42.BackColor = System.Drawing.Color.White
        DataGridViewCellStyle42.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle42.SelectionBackColor = System.Drawing.Color.White
        DataGridViewCellStyle42.SelectionForeColor = System.Drawing.Color.Black
        Me.Column24.DefaultCellStyle = DataGridViewCellStyle42
        Me.Column24.HeaderText = "共通ID"
        Me.Column24.Name = "Column24"
        Me.Column24.ReadOnly = True
        '
        'col_delivery_business_cd
        '
        Me.col_delivery_business_cd.DataPropertyName = "BUSINESS_CD"
        Me.col_delivery_business_cd.HeaderText = "業務コード"
        Me.col_delivery_business_cd.Name = "col_delivery_business_cd"
        Me.col_delivery_business_cd.ReadOnly = True
        Me.col_delivery_business_cd.Visible = False
        '
        'col_delivery_customer_cd
        '
        Me.col_delivery_customer_cd.DataPropertyName = "CUSTOMER_CD"
        Me.col_delivery_customer_cd.HeaderText = "顧客コード"
        Me.col_delivery_customer_cd.Name = "col_delivery_customer_cd"
        Me.col_delivery_customer_cd.ReadOnly = True
        Me.col_delivery_customer_cd.Visible = False
        '
        'lbl_delivery_view_range
        '
        Me.lbl_delivery_view_range.Location = New System.Drawing.Point(546, 26)
        Me.lbl_delivery_view_range.Name = "lbl_delivery_view_range"
        Me.lbl_delivery_view_range.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbl_delivery_view_range.Size = New System.Drawing.Size(98, 17)
        Me.lbl_delivery_view_range.TabIndex = 241
        Me.lbl_delivery_view_range.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbl_delivery_search_count
        '
        Me.lbl_delivery_search_count.Location = New System.Drawing.Point(546, 4)
        Me.lbl_delivery_search_count.Name = "lbl_delivery_search_count"
        Me.lbl_delivery_search_count.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbl_delivery_search_count.Size = New System.Drawing.Size(98, 17)
        Me.lbl_delivery_search_count.TabIndex = 240
        Me.lbl_delivery_search_count.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Location = New System.Drawing.Point(481, 28)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(59, 12)
        Me.Label18.TabIndex = 239
        Me.Label18.Text = "表示範囲："
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.Location = New System.Drawing.Point(481, 6)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(59, 12)
        Me.Label19.TabIndex = 238
        Me.Label19.Text = "検索件数："
        '
        'btn_delivery_next
        '
        Me.btn_delivery_next.BackColor = System.Drawing.Color.Gainsboro
        Me.btn_delivery_next.Location = New System.Drawing.Point(812, 6)
        Me.btn_delivery_next.Name = "btn_delivery_next"
        Me.btn_delivery_next.Size = New System.Drawing.Size(102, 30)
        Me.btn_delivery_next.TabIndex = 8
        Me.btn_delivery_next.Text = "次へ"
        Me.btn_delivery_next.UseVisualStyleBackColor = False
        '
        'btn_delivery_back
        '
        Me.btn_delivery_back.BackColor = System.Drawing.Color.Gainsboro
        Me.btn_delivery_back.Location = New System.Drawing.Point(693, 6)
        Me.btn_delivery_back.Name = "btn_delivery_back"
        Me.btn_delivery_back.Size = New System.Drawing.Size(102, 30)
        Me.btn_delivery_back.TabIndex = 7
        Me.btn_delivery_back.Text = "前へ"
        Me.btn_delivery_back.UseVisualStyleBackColor = False
        '
        'TabPage3
        '
        Me.TabPage3.BackColor = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(170, Byte), Integer), CType(CType(150, Byte), Integer))
        Me.TabPage3.Controls.Add(Me.dg_cancel)
        Me.TabPage3.Controls.Add(Me.lbl_cancel_view_range)
        Me.TabPage3.Controls.Add(Me.lbl_cancel_search_count)
        Me.TabPage3.Controls.Add(Me.Label20)
        Me.TabPage3.Controls.Add(Me.Label21)
        Me.TabPage3.Controls.Add(Me.btn_cancel_next)
        Me.TabPage3.Controls.Add(Me.btn_cancel_back)
        Me.TabPage3.Location = New System.Drawing.Point(4, 21)
        Me.TabPage3.Name = "TabPage3"
        Me.TabPage3.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage3.Size = New System.Drawing.Size(924, 379)
        Me.TabPage3.TabIndex = 2
        Me.TabPage3.Text = "逸注"
        '
        'dg_cancel
        '
        Me.dg_cancel.AllowUserToAddRows = False
        Me.dg_cancel.AllowUserToDeleteRows = False
        DataGridViewCellStyle43.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle43.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle43.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        DataGridViewCellStyle43.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle43.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle43.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle43.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dg_cancel.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle43
        Me.dg_cancel.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dg_cancel.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.col_cancel_detail, Me.col_cancel_del, Me.col_rank, Me.DataGridViewTextBoxColumn7, Me.col_cancel_salesman, Me.DataGridViewTextBoxColumn8, Me.DataGridViewTextBoxColumn9, Me.Column16, Me.Column20, Me.col_cancel_house_address, Me.DataGridViewTextBoxColumn10, Me.DataGridViewTextBoxColumn11, Me.DataGridViewTextBoxColumn12, Me.Column12, Me.Column25, Me.col_cancel_business_cd, Me.col_cancel_customer_cd})
        Me.dg_cancel.Location = New System.Drawing.Point(15, 23)
        Me.dg_cancel.Name = "dg_cancel"
        Me.dg_cancel.ReadOnly = True
        Me.dg_cancel.RowHeadersVisible = False
        Me.dg_cancel.RowTemplate.Height = 21
        Me.dg_cancel.Size = New System.Drawing.Size(896, 353)
        Me.dg_cancel.TabIndex = 2
        '
        'col_cancel_detail
        '
        DataGridViewCellStyle44.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle44.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle44.NullValue = "詳細"
        DataGridViewCellStyle44.SelectionBackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle44.SelectionForeColor = System.Drawing.Color.Black
        Me.col_cancel_detail.DefaultCellStyle = DataGridViewCellStyle44
        Me.col_cancel_detail.Frozen = True
        Me.col_cancel_detail.HeaderText = "詳細"
        Me.col_cancel_detail.Name = "col_cancel_detail"
        Me.col_cancel_detail.ReadOnly = True
        Me.col_cancel_detail.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.col_cancel_detail.Text = "詳細"
        Me.col_cancel_detail.Width = 60
        '
        'col_cancel_del
        '
        DataGridViewCellStyle45.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle45.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle45.ForeColor = System.Drawing.Color.Red
        DataGridViewCellStyle45.NullValue = "削除する"
        DataGridViewCellStyle45.SelectionBackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle45.SelectionForeColor = System.Drawing.Color.Red
        Me.col_cancel_del.DefaultCellStyle = DataGridViewCellStyle45
        Me.col_cancel_del.Frozen = True
        Me.col_cancel_del.HeaderText = "削除"
        Me.col_cancel_del.Name = "col_cancel_del"
        Me.col_cancel_del.ReadOnly = True
        Me.col_cancel_del.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.col_cancel_del.Text = "削除する"
        Me.col_cancel_del.Width = 60
        '
        'col_rank
        '
        Me.col_rank.DataPropertyName = "RANK"
        DataGridViewCellStyle46.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle46.SelectionBackColor = System.Drawing.Color.White
        DataGridViewCellStyle46.SelectionForeColor = System.Drawing.Color.Black
        Me.col_rank.DefaultCellStyle = DataGridViewCellStyle46
        Me.col_rank.HeaderText = "ランク"
        Me.col_rank.Name = "col_rank"
        Me.col_rank.ReadOnly = True
        Me.col_rank.Width = 60
        '
        'DataGridViewTextBoxColumn7
        '
        Me.DataGridViewTextBoxColumn7.DataPropertyName = "RECEPTIONIST_NAME"
        DataGridViewCellStyle47.SelectionBackColor = System.Drawing.Color.White
        DataGridViewCellStyle47.SelectionForeColor = System.Drawing.Color.Black
        Me.DataGridViewTextBoxColumn7.DefaultCellStyle = DataGridViewCellStyle47
        Me.DataGridViewTextBoxColumn7.HeaderText = "受付担当者名"
        Me.DataGridViewTextBoxColumn7.Name = "DataGridViewTextBoxColumn7"
        Me.DataGridViewTextBoxColumn7.ReadOnly = True
        Me.DataGridViewTextBoxColumn7.Width = 110
        '
        'col_cancel_salesman
        '
        Me.col_cancel_salesman.DataPropertyName = "SALESMAN_NAME"
        DataGridViewCellStyle48.BackColor = System.Drawing.Color.White
        DataGridViewCellStyle48.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle48.SelectionBackColor = System.Drawing.Color.White
        DataGridViewCellStyle48.SelectionForeColor = System.Drawing.Color.Black
        Me.col_cancel_salesman.DefaultCellStyle = DataGridViewCellStyle48
        Me.col_cancel_salesman.HeaderText = "営業担当者名"
        Me.col_cancel_salesman.Name = "col_cancel_salesman"
        Me.col_cancel_salesman.ReadOnly = True
        Me.col_cancel_salesman.Width = 110
        '
        'DataGridViewTextBoxColumn8
        '
        Me.DataGridViewTextBoxColumn8.DataPropertyName = "CUSTOMER_NAME"
        DataGridViewCellStyle49.SelectionBackColor = System.Drawing.Color.White
        DataGridViewCellStyle49.SelectionForeColor = System.Drawing.Color.Black
        Me.DataGridViewTextBoxColumn8.DefaultCellStyle = DataGridViewCellStyle49
        Me.DataGridViewTextBoxColumn8.HeaderText = "顧客名"
        Me.DataGridViewTextBoxColumn8.Name = "DataGridViewTextBoxColumn8"
        Me.DataGridViewTextBoxColumn8.ReadOnly = True
        Me.DataGridViewTextBoxColumn8.Width = 150
        '
        'DataGridViewTextBoxColumn9
        '
        Me.DataGridViewTextBoxColumn9.DataPropertyName = "HOUSE_NAME"
        DataGridViewCellStyle50.SelectionBackColor = System.Drawing.Color.White
        DataGridViewCellStyle50.SelectionForeColor = System.Drawing.Color.Black
        Me.DataGridViewTextBoxColumn9.DefaultCellStyle = DataGridViewCellStyle50
        Me.DataGridViewTextBoxColumn9.HeaderText = "物件名"
        Me.DataGridViewTextBoxColumn9.Name = "DataGridViewTextBoxColumn9"
        Me.DataGridViewTextBoxColumn9.ReadOnly = True
        Me.DataGridViewTextBoxColumn9.Width = 170
        '
        'Column16
        '
        Me.Column16.DataPropertyName = "CONSTRUCTION_NAME"
        DataGridViewCellStyle51.BackColor = System.Drawing.Color.White
        DataGridViewCellStyle51.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle51.SelectionBackColor = System.Drawing.Color.White
        DataGridViewCellStyle51.SelectionForeColor = System.Drawing.Color.Black
        Me.Column16.DefaultCellStyle = DataGridViewCellStyle51
        Me.Column16.HeaderText = "工事名"
        Me.Column16.Name = "Column16"
        Me.Column16.ReadOnly = True
        '
        'Column20
        '
        Me.Column20.DataPropertyName = "CONSTRUCTION_FORM"
        Me.Column20.HeaderText = "工事形態"
        Me.Column20.Name = "Column20"
        Me.Column20.ReadOnly = True
        '
        'col_cancel_house_address
        '
        Me.col_cancel_house_address.DataPropertyName = "HOUSE_ADDRESS"
        Me.col_cancel_house_address.HeaderText = "住所"
        Me.col_cancel_house_address.Name = "col_cancel_house_address"
        Me.col_cancel_house_address.ReadOnly = True
        Me.col_cancel_house_address.Width = 200
        '
        'DataGridViewTextBoxColumn10
        '
        Me.DataGridViewTextBoxColumn10.DataPropertyName = "PHONE"
        DataGridViewCellStyle52.SelectionBackColor = System.Drawing.Color.White
        DataGridViewCellStyle52.SelectionForeColor = System.Drawing.Color.Black
        Me.DataGridViewTextBoxColumn10.DefaultCellStyle = DataGridViewCellStyle52
        Me.DataGridViewTextBoxColumn10.HeaderText = "電話番号1"
        Me.DataGridViewTextBoxColumn10.Name = "DataGridViewTextBoxColumn10"
        Me.DataGridViewTextBoxColumn10.ReadOnly = True
        Me.DataGridViewTextBoxColumn10.Width = 90
        '
        'DataGridViewTextBoxColumn11
        '
        Me.DataGridViewTextBoxColumn11.DataPropertyName = "RECEPTIONIST_DATE"
        DataGridViewCellStyle53.SelectionBackColor = System.Drawing.Color.White
        DataGridViewCellStyle53.SelectionForeColor = System.Drawing.Color.Black
        Me.DataGridViewTextBoxColumn11.DefaultCellStyle = DataGridViewCellStyle53
        Me.DataGridViewTextBoxColumn11.HeaderText = "引合日"
        Me.DataGridViewTextBoxColumn11.Name = "DataGridViewTextBoxColumn11"
        Me.DataGridViewTextBoxColumn11.ReadOnly = True
        Me.DataGridViewTextBoxColumn11.Width = 70
        '
        'DataGridViewTextBoxColumn12
        '
        Me.DataGridViewTextBoxColumn12.DataPropertyName = "CANCEL_DATE"
        DataGridViewCellStyle54.SelectionBackColor = System.Drawing.Color.White
        DataGridViewCellStyle54.SelectionForeColor = System.Drawing.Color.Black
        Me.DataGridViewTextBoxColumn12.DefaultCellStyle = DataGridViewCellStyle54
        Me.DataGridViewTextBoxColumn12.HeaderText = "逸注日"
        Me.DataGridViewTextBoxColumn12.Name = "DataGridViewTextBoxColumn12"
        Me.DataGridViewTextBoxColumn12.ReadOnly = True
        Me.DataGridViewTextBoxColumn12.Width = 70
        '
        'Column12
        '
        Me.Column12.DataPropertyName = "ESTIMATE_MONEY"
        DataGridViewCellStyle55.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle55.BackColor = System.Drawing.Color.White
        DataGridViewCellStyle55.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle55.Format = "##,#0"
        DataGridViewCellStyle55.SelectionBackColor = System.Drawing.Color.White
        DataGridViewCellStyle55.SelectionForeColor = System.Drawing.Color.Black
        Me.Column12.DefaultCellStyle = DataGridViewCellStyle55
        Me.Column12.HeaderText = "見積金額"
        Me.Column12.Name = "Column12"
        Me.Column12.ReadOnly = True
        '
        'Column25
        '
        Me.Column25.DataPropertyName = "COMMON_ID"
        DataGridViewCellStyle56.BackColor = System.Drawing.Color.White
        DataGridViewCellStyle56.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle56.SelectionBackColor = System.Drawing.Color.White
        DataGridViewCellStyle56.SelectionForeColor = System.Drawing.Color.Black
        Me.Column25.DefaultCellStyle = DataGridViewCellStyle56
        Me.Column25.HeaderText = "共通ID"
        Me.Column25.Name = "Column25"
        Me.Column25.ReadOnly = True
        '
        'col_cancel_business_cd
        '
        Me.col_cancel_business_cd.DataPropertyName = "BUSINESS_CD"
        Me.col_cancel_business_cd.HeaderText = "業務コード"
        Me.col_cancel_business_cd.Name = "col_cancel_business_cd"
        Me.col_cancel_business_cd.ReadOnly = True
        Me.col_cancel_business_cd.Visible = False
        '
        'col_cancel_customer_cd
        '
        Me.col_cancel_customer_cd.DataPropertyName = "CUSTOMER_CD"
        Me.col_cancel_customer_cd.HeaderText = "顧客コード"
        Me.col_cancel_customer_cd.Name = "col_cancel_customer_cd"
        Me.col_cancel_customer_cd.ReadOnly = True
        Me.col_cancel_customer_cd.Visible = False
        '
        'lbl_cancel_view_range
        '
        Me.lbl_cancel_view_range.Location = New System.Drawing.Point(546, 26)
        Me.lbl_cancel_view_range.Name = "lbl_cancel_view_range"
        Me.lbl_cancel_view_range.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbl_cancel_view_range.Size = New System.Drawing.Size(98, 17)
        Me.lbl_cancel_view_range.TabIndex = 245
        Me.lbl_cancel_view_range.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbl_cancel_search_count
        '
        Me.lbl_cancel_search_count.Location = New System.Drawing.Point(546, 4)
        Me.lbl_cancel_search_count.Name = "lbl_cancel_search_count"
        Me.lbl_cancel_search_count.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbl_cancel_search_count.Size = New System.Drawing.Size(98, 17)
        Me.lbl_cancel_search_count.TabIndex = 244
        Me.lbl_cancel_search_count.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.Location = New System.Drawing.Point(481, 28)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(59, 12)
        Me.Label20.TabIndex = 243
        Me.Label20.Text = "表示範囲："
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.Location = New System.Drawing.Point(481, 6)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(59, 12)
        Me.Label21.TabIndex = 242
        Me.Label21.Text = "検索件数："
        '
        'btn_cancel_next
        '
        Me.btn_cancel_next.BackColor = System.Drawing.Color.Gainsboro
        Me.btn_cancel_next.Location = New System.Drawing.Point(812, 6)
        Me.btn_cancel_next.Name = "btn_cancel_next"
        Me.btn_cancel_next.Size = New System.Drawing.Size(102, 30)
        Me.btn_cancel_next.TabIndex = 8
        Me.btn_cancel_next.Text = "次へ"
        Me.btn_cancel_next.UseVisualStyleBackColor = False
        '
        'btn_cancel_back
        '
        Me.btn_cancel_back.BackColor = System.Drawing.Color.Gainsboro
        Me.btn_cancel_back.Location = New System.Drawing.Point(693, 6)
        Me.btn_cancel_back.Name = "btn_cancel_back"
        Me.btn_cancel_back.Size = New System.Drawing.Size(102, 30)
        Me.btn_cancel_back.TabIndex = 7
        Me.btn_cancel_back.Text = "前へ"
        Me.btn_cancel_back.UseVisualStyleBackColor = False
        '
        'TabPage5
        '
        Me.TabPage5.BackColor = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(170, Byte), Integer), CType(CType(150, Byte), Integer))
        Me.TabPage5.Controls.Add(Me.dg_all)
        Me.TabPage5.Controls.Add(Me.lbl_all_view_range)
        Me.TabPage5.Controls.Add(Me.lbl_all_search_count)
        Me.TabPage5.Controls.Add(Me.Label24)
        Me.TabPage5.Controls.Add(Me.Label25)
        Me.TabPage5.Controls.Add(Me.btn_all_next)
        Me.TabPage5.Controls.Add(Me.btn_all_back)
        Me.TabPage5.Location = New System.Drawing.Point(4, 21)
        Me.TabPage5.Name = "TabPage5"
        Me.TabPage5.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage5.Size = New System.Drawing.Size(924, 379)
        Me.TabPage5.TabIndex = 4
        Me.TabPage5.Text = "すべて"
        '
        'dg_all
        '
        Me.dg_all.AllowUserToAddRows = False
        Me.dg_all.AllowUserToDeleteRows = False
        DataGridViewCellStyle57.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle57.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle57.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        DataGridViewCellStyle57.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle57.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle57.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle57.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dg_all.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle57
        Me.dg_all.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dg_all.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.col_all_detail, Me.col_all_del, Me.Column2, Me.DataGridViewTextBoxColumn21, Me.col_all_salesman, Me.col_all_customer_name, Me.col_all_house_name, Me.Column18, Me.Column21, Me.col_all_house_address, Me.col_all_phone, Me.Column4, Me.DataGridViewTextBoxColumn25, Me.Column9, Me.DataGridViewTextBoxColumn26, Me.DataGridViewTextBoxColumn27, Me.Column5, Me.Column26, Me.col_all_business_cd, Me.col_all_customer_cd, Me.col_all_house_cd, Me.col_all_status, Me.col_last_order_money})
        Me.dg_all.Location = New System.Drawing.Point(15, 23)
        Me.dg_all.Name = "dg_all"
        Me.dg_all.ReadOnly = True
        Me.dg_all.RowHeadersVisible = False
        Me.dg_all.RowTemplate.Height = 21
        Me.dg_all.Size = New System.Drawing.Size(896, 353)
        Me.dg_all.TabIndex = 4
        '
        'col_all_detail
        '
        DataGridViewCellStyle58.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle58.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle58.NullValue = "詳細"
        DataGridViewCellStyle58.SelectionBackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle58.SelectionForeColor = System.Drawing.Color.Black
        Me.col_all_detail.DefaultCellStyle = DataGridViewCellStyle58
        Me.col_all_detail.Frozen = True
        Me.col_all_detail.HeaderText = "詳細"
        Me.col_all_detail.Name = "col_all_detail"
        Me.col_all_detail.ReadOnly = True
        Me.col_all_detail.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.col_all_detail.Text = "詳細"
        Me.col_all_detail.Width = 60
        '
        'col_all_del
        '
        DataGridViewCellStyle59.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle59.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle59.ForeColor = System.Drawing.Color.Red
        DataGridViewCellStyle59.NullValue = "削除する"
        DataGridViewCellStyle59.SelectionBackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle59.SelectionForeColor = System.Drawing.Color.Red
        DataGridViewCellStyle59.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.col_all_del.DefaultCellStyle = DataGridViewCellStyle59
        Me.col_all_del.Frozen = True
        Me.col_all_del.HeaderText = "削除"
        Me.col_all_del.Name = "col_all_del"
        Me.col_all_del.ReadOnly = True
        Me.col_all_del.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.col_all_del.Text = "削除する"
        Me.col_all_del.Width = 60
        '
        'Column2
        '
        Me.Column2.DataPropertyName = "RANK"
        DataGridViewCellStyle60.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle60.SelectionBackColor = System.Drawing.Color.White
        DataGridViewCellStyle60.SelectionForeColor = System.Drawing.Color.Black
        Me.Column2.DefaultCellStyle = DataGridViewCellStyle60
        Me.Column2.HeaderText = "ランク"
        Me.Column2.Name = "Column2"
        Me.Column2.ReadOnly = True
        Me.Column2.Width = 60
        '
        'DataGridViewTextBoxColumn21
        '
        Me.DataGridViewTextBoxColumn21.DataPropertyName = "RECEPTIONIST_NAME"
        DataGridViewCellStyle61.SelectionBackColor = System.Drawing.Color.White
        DataGridViewCellStyle61.SelectionForeColor = System.Drawing.Color.Black
        Me.DataGridViewTextBoxColumn21.DefaultCellStyle = DataGridViewCellStyle61
        Me.DataGridViewTextBoxColumn21.HeaderText = "受付担当者名"
        Me.DataGridViewTextBoxColumn21.Name = "DataGridViewTextBoxColumn21"
        Me.DataGridViewTextBoxColumn21.ReadOnly = True
        Me.DataGridViewTextBoxColumn21.Width = 110
        '
        'col_all_salesman
        '
        Me.col_all_salesman.DataPropertyName = "SALESMAN_NAME"
        DataGridViewCellStyle62.BackColor = System.Drawing.Color.White
        DataGridViewCellStyle62.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle62.SelectionBackColor = System.Drawing.Color.White
        DataGridViewCellStyle62.SelectionForeColor = System.Drawing.Color.Black
        Me.col_all_salesman.DefaultCellStyle = DataGridViewCellStyle62
        Me.col_all_salesman.HeaderText = "営業担当者名"
        Me.col_all_salesman.Name = "col_all_salesman"
        Me.col_all_salesman.ReadOnly = True
        Me.col_all_salesman.Width = 110
        '
        'col_all_customer_name
        '
        Me.col_all_customer_name.DataPropertyName = "CUSTOMER_NAME"
        DataGridViewCellStyle63.SelectionBackColor = System.Drawing.Color.White
        DataGridViewCellStyle63.SelectionForeColor = System.Drawing.Color.Black
        Me.col_all_customer_name.DefaultCellStyle = DataGridViewCellStyle63
        Me.col_all_customer_name.HeaderText = "顧客名"
        Me.col_all_customer_name.Name = "col_all_customer_name"
        Me.col_all_customer_name.ReadOnly = True
        Me.col_all_customer_name.Width = 90
        '
        'col_all_house_name
        '
        Me.col_all_house_name.DataPropertyName = "HOUSE_NAME"
        DataGridViewCellStyle64.SelectionBackColor = System.Drawing.Color.White
        DataGridViewCellStyle64.SelectionForeColor = System.Drawing.Color.Black
        Me.col_all_house_name.DefaultCellStyle = DataGridViewCellStyle64
        Me.col_all_house_name.HeaderText = "物件名"
        Me.col_all_house_name.Name = "col_all_house_name"
        Me.col_all_house_name.ReadOnly = True
        Me.col_all_house_name.Width = 165
        '
        'Column18
        '
        Me.Column18.DataPropertyName = "CONSTRUCTION_NAME"
        DataGridViewCellStyle65.BackColor = System.Drawing.Color.White
        DataGridViewCellStyle65.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle65.SelectionBackColor = System.Drawing.Color.White
        DataGridViewCellStyle65.SelectionForeColor = System.Drawing.Color.Black
        Me.Column18.DefaultCellStyle = DataGridViewCellStyle65
        Me.Column18.HeaderText = "工事名"
        Me.Column18.Name = "Column18"
        Me.Column18.ReadOnly = True
        '
        'Column21
        '
        Me.Column21.DataPropertyName = "CONSTRUCTION_FORM"
        Me.Column21.HeaderText = "工事形態"
        Me.Column21.Name = "Column21"
        Me.Column21.ReadOnly = True
        '
        'col_all_house_address
        '
        Me.col_all_house_address.DataPropertyName = "HOUSE_ADDRESS"
        Me.col_all_house_address.HeaderText = "住所"
        Me.col_all_house_address.Name = "col_all_house_address"
        Me.col_all_house_address.ReadOnly = True
        Me.col_all_house_address.Width = 200
        '
        'col_all_phone
        '
        Me.col_all_phone.DataPropertyName = "PHONE"
        DataGridViewCellStyle66.SelectionBackColor = System.Drawing.Color.White
        DataGridViewCellStyle66.SelectionForeColor = System.Drawing.Color.Black
        Me.col_all_phone.DefaultCellStyle = DataGridViewCellStyle66
        Me.col_all_phone.HeaderText = "電話番号1"
        Me.col_all_phone.Name = "col_all_phone"
        Me.col_all_phone.ReadOnly = True
        Me.col_all_phone.Width = 90
        '
        'Column4
        '
        Me.Column4.DataPropertyName = "STATUS_NAME"
        DataGridViewCellStyle67.BackColor = System.Drawing.Color.White
        DataGridViewCellStyle67.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle67.SelectionBackColor = System.Drawing.Color.White
        DataGridViewCellStyle67.SelectionForeColor = System.Drawing.Color.Black
        Me.Column4.DefaultCellStyle = DataGridViewCellStyle67
        Me.Column4.HeaderText = "ステータス"
        Me.Column4.Name = "Column4"
        Me.Column4.ReadOnly = True
        Me.Column4.Width = 60
        '
        'DataGridViewTextBoxColumn25
        '
        Me.DataGridViewTextBoxColumn25.DataPropertyName = "RECEPTIONIST_DATE"
        DataGridViewCellStyle68.SelectionBackColor = System.Drawing.Color.White
        DataGridViewCellStyle68.SelectionForeColor = System.Drawing.Color.Black
        Me.DataGridViewTextBoxColumn25.DefaultCellStyle = DataGridViewCellStyle68
        Me.DataGridViewTextBoxColumn25.HeaderText = "引合日"
        Me.DataGridViewTextBoxColumn25.Name = "DataGridViewTextBoxColumn25"
        Me.DataGridViewTextBoxColumn25.ReadOnly = True
        Me.DataGridViewTextBoxColumn25.Width = 70
        '
        'Column9
        '
        Me.Column9.DataPropertyName = "CANCEL_DATE"
        DataGridViewCellStyle69.SelectionBackColor = System.Drawing.Color.White
        DataGridViewCellStyle69.SelectionForeColor = System.Drawing.Color.Black
        Me.Column9.DefaultCellStyle = DataGridViewCellStyle69
        Me.Column9.HeaderText = "逸注日"
        Me.Column9.Name = "Column9"
        Me.Column9.ReadOnly = True
        Me.Column9.Width = 70
        '
        'DataGridViewTextBoxColumn26
        '
        Me.DataGridViewTextBoxColumn26.DataPropertyName = "ORDER_DATE"
        DataGridViewCellStyle70.SelectionBackColor = System.Drawing.Color.White
        DataGridViewCellStyle70.SelectionForeColor = System.Drawing.Color.Black
        Me.DataGridViewTextBoxColumn26.DefaultCellStyle = DataGridViewCellStyle70
        Me.DataGridViewTextBoxColumn26.HeaderText = "受注日"
        Me.DataGridViewTextBoxColumn26.Name = "DataGridViewTextBoxColumn26"
        Me.DataGridViewTextBoxColumn26.ReadOnly = True
        Me.DataGridViewTextBoxColumn26.Width = 70
        '
        'DataGridViewTextBoxColumn27
        '
        Me.DataGridViewTextBoxColumn27.DataPropertyName = "DELIVERY_DATE"
        DataGridViewCellStyle71.SelectionBackColor = System.Drawing.Color.White
        DataGridViewCellStyle71.SelectionForeColor = System.Drawing.Color.Black
        Me.DataGridViewTextBoxColumn27.DefaultCellStyle = DataGridViewCellStyle71
        Me.DataGridViewTextBoxColumn27.HeaderText = "引渡し日"
        Me.DataGridViewTextBoxColumn27.Name = "DataGridViewTextBoxColumn27"
        Me.DataGridViewTextBoxColumn27.ReadOnly = True
        Me.DataGridViewTextBoxColumn27.Width = 75
        '
        'Column5
        '
        Me.Column5.DataPropertyName = "ESTIMATE_MONEY"
        DataGridViewCellStyle72.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle72.BackColor = System.Drawing.Color.White
        DataGridViewCellStyle72.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle72.Format = "##,#0"
        DataGridViewCellStyle72.SelectionBackColor = System.Drawing.Color.White
        DataGridViewCellStyle72.SelectionForeColor = System.Drawing.Color.Black
        Me.Column5.DefaultCellStyle = DataGridViewCellStyle72
        Me.Column5.HeaderText = "見積金額"
        Me.Column5.Name = "Column5"
        Me.Column5.ReadOnly = True
        '
        'Column26
        '
        Me.Column26.DataPropertyName = "COMMON_ID"
        DataGridViewCellStyle73.BackColor = System.Drawing.Color.White
        DataGridViewCellStyle73.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle73.SelectionBackColor = System.Drawing.Color.White
        DataGridViewCellStyle73.SelectionForeColor = System.Drawing.Color.Black
        Me.Column26.DefaultCellStyle = DataGridViewCellStyle73
        Me.Column26.HeaderText = "共通ID"
        Me.Column26.Name = "Column26"
        Me.Column26.ReadOnly = True
        '
        'col_all_business_cd
        '
        Me.col_all_business_cd.DataPropertyName = "BUSINESS_CD"
        Me.col_all_business_cd.HeaderText = "業務コード"
        Me.col_all_business_cd.Name = "col_all_business_cd"
        Me.col_all_business_cd.ReadOnly = True
        Me.col_all_business_cd.Visible = False
        '
        'col_all_customer_cd
        '
        Me.col_all_customer_cd.DataPropertyName = "CUSTOMER_CD"
        Me.col_all_customer_cd.HeaderText = "顧客コード"
        Me.col_all_customer_cd.Name = "col_all_customer_cd"
        Me.col_all_customer_cd.ReadOnly = True
        Me.col_all_customer_cd.Visible = False
        '
        'col_all_house_cd
        '
        Me.col_all_house_cd.DataPropertyName = "HOUSE_CD"
        Me.col_all_house_cd.HeaderText = "物件コード"
        Me.col_all_house_cd.Name = "col_all_house_cd"
        Me.col_all_house_cd.ReadOnly = True
        Me.col_all_house_cd.Visible = False
        '
        'col_all_status
        '
        Me.col_all_status.DataPropertyName = "STATUS"
        Me.col_all_status.HeaderText = "ステータス"
        Me.col_all_status.Name = "col_all_status"
        Me.col_all_status.ReadOnly = True
        Me.col_all_status.Visible = False
        '
        'col_last_order_money
        '
        Me.col_last_order_money.DataPropertyName = "LAST_ORDER_MONEY"
        Me.col_last_order_money.HeaderText = "受注金額"
        Me.col_last_order_money.Name = "col_last_order_money"
        Me.col_last_order_money.ReadOnly = True
        Me.col_last_order_money.Visible = False
        '
        'lbl_all_view_range
        '
        Me.lbl_all_view_range.Location = New System.Drawing.Point(546, 26)
        Me.lbl_all_view_range.Name = "lbl_all_view_range"
        Me.lbl_all_view_range.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbl_all_view_range.Size = New System.Drawing.Size(98, 17)
        Me.lbl_all_view_range.TabIndex = 249
        Me.lbl_all_view_range.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbl_all_search_count
        '
        Me.lbl_all_search_count.Location = New System.Drawing.Point(546, 4)
        Me.lbl_all_search_count.Name = "lbl_all_search_count"
        Me.lbl_all_search_count.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbl_all_search_count.Size = New System.Drawing.Size(98, 17)
        Me.lbl_all_search_count.TabIndex = 248
        Me.lbl_all_search_count.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label24
        '
        Me.Label24.AutoSize = True
        Me.Label24.Location = New System.Drawing.Point(481, 28)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(59, 12)
        Me.Label24.TabIndex = 247
        Me.Label24.Text = "表示範囲："
        '
        'Label25
        '
        Me.Label25.AutoSize = True
        Me.Label25.Location = New System.Drawing.Point(481, 6)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(59, 12)
        Me.Label25.TabIndex = 246
        Me.Label25.Text = "検索件数："
        '
        'btn_all_next
        '
        Me.btn_all_next.BackColor = System.Drawing.Color.Gainsboro
        Me.btn_all_next.Location = New System.Drawing.Point(812, 6)
        Me.btn_all_next.Name = "btn_all_next"
        Me.btn_all_next.Size = New System.Drawing.Size(102, 30)
        Me.btn_all_next.TabIndex = 8
        Me.btn_all_next.Text = "次へ"
        Me.btn_all_next.UseVisualStyleBackColor = False
        '
        'btn_all_back
        '
        Me.btn_all_back.BackColor = System.Drawing.Color.Gainsboro
        Me.btn_all_back.Location = New System.Drawing.Point(693, 6)
        Me.btn_all_back.Name = "btn_all_back"
        Me.btn_all_back.Size = New System.Drawing.Size(102, 30)
        Me.btn_all_back.TabIndex = 7
        Me.btn_all_back.Text = "前へ"
        Me.btn_all_back.UseVisualStyleBackColor = False
        '
        'btn_serch
        '
        Me.btn_serch.BackColor = System.Drawing.Color.Gainsboro
        Me.btn_serch.Location = New System.Drawing.Point(825, 191)
        Me.btn_serch.Name = "btn_serch"
        Me.btn_serch.Size = New System.Drawing.Size(102, 30)
        Me.btn_serch.TabIndex = 4
        Me.btn_serch.Text = "検索する"
        Me.btn_serch.UseVisualStyleBackColor = False
        '
        'btn_business
        '
        Me.btn_business.BackColor = System.Drawing.Color.Gainsboro
        Me.btn_business.Location = New System.Drawing.Point(12, 191)
        Me.btn_business.Name = "btn_business"
        Me.btn_business.Size = New System.Drawing.Size(102, 30)
        Me.btn_business.TabIndex = 3
        Me.btn_business.Text = "引合登録"
        Me.btn_business.UseVisualStyleBackColor = False
        '
        'Label31
        '
        Me.Label31.Location = New System.Drawing.Point(129, 194)
        Me.Label31.Name = "Label31"
        Me.Label31.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label31.Size = New System.Drawing.Size(59, 24)
        Me.Label31.TabIndex = 233
        Me.Label31.Text = "見積合計："
        Me.Label31.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbl_estimate_total
        '
        Me.lbl_estimate_total.Location = New System.Drawing.Point(194, 194)
        Me.lbl_estimate_total.Name = "lbl_estimate_total"
        Me.lbl_estimate_total.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbl_estimate_total.Size = New System.Drawing.Size(131, 24)
        Me.lbl_estimate_total.TabIndex = 234
        Me.lbl_estimate_total.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label32
        '
        Me.Label32.Location = New System.Drawing.Point(328, 194)
        Me.Label32.Name = "Label32"
        Me.Label32.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label32.Size = New System.Drawing.Size(59, 24)
        Me.Label32.TabIndex = 235
        Me.Label32.Text = "受注合計："
        Me.Label32.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbl_order_total
        '
        Me.lbl_order_total.Location = New System.Drawing.Point(393, 194)
        Me.lbl_order_total.Name = "lbl_order_total"
        Me.lbl_order_total.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbl_order_total.Size = New System.Drawing.Size(131, 24)
        Me.lbl_order_total.TabIndex = 236
        Me.lbl_order_total.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'btn_clear
        '
        Me.btn_clear.BackColor = System.Drawing.Color.Gainsboro
        Me.btn_clear.Location = New System.Drawing.Point(709, 191)
        Me.btn_clear.Name = "btn_clear"
        Me.btn_clear.Size = New System.Drawing.Size(102, 30)
        Me.btn_clear.TabIndex = 237
        Me.btn_clear.Text = "条件クリア"
        Me.btn_clear.UseVisualStyleBackColor = False
        '
        'Label33
        '
        Me.Label33.Location = New System.Drawing.Point(14, 243)
        Me.Label33.Name = "Label33"
        Me.Label33.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label33.Size = New System.Drawing.Size(188, 24)
        Me.Label33.TabIndex = 238
        Me.Label33.Text = "この検索結果を帳票出力しますか？"
        Me.Label33.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'btn_output_list
        '
        Me.btn_output_list.BackColor = System.Drawing.Color.Gainsboro
        Me.btn_output_list.Location = New System.Drawing.Point(208, 237)
        Me.btn_output_list.Name = "btn_output_list"
        Me.btn_output_list.Size = New System.Drawing.Size(102, 30)
        Me.btn_output_list.TabIndex = 239
        Me.btn_output_list.Text = "帳票出力"
        Me.btn_output_list.UseVisualStyleBackColor = False
        '
        'pic_rogo
        '
        Me.pic_rogo.BackgroundImage = My.Resources.Resources.head_rogo_b
        Me.pic_rogo.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.pic_rogo.Location = New System.Drawing.Point(730, 0)
        Me.pic_rogo.Name = "pic_rogo"
        Me.pic_rogo.Size = New System.Drawing.Size(241, 44)
        Me.pic_rogo.TabIndex = 7
        Me.pic_rogo.TabStop = False
        '
        'btn_to_business_menu
        '
        Me.btn_to_business_menu.BackgroundImage = My.Resources.Resources.to_b
        Me.btn_to_business_menu.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.btn_to_business_menu.Location = New System.Drawing.Point(189, 8)
        Me.btn_to_business_menu.Name = "btn_to_business_menu"
        Me.btn_to_business_menu.Size = New System.Drawing.Size(183, 36)
        Me.btn_to_business_menu.TabIndex = 1
        '
        'btn_top
        '
        Me.btn_top.BackgroundImage = My.Resources.Resources.to_top
        Me.btn_top.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.btn_top.Location = New System.Drawing.Point(12, 8)
        Me.btn_top.Name = "btn_top"
        Me.btn_top.Size = New System.Drawing.Size(160, 36)
        Me.btn_top.TabIndex = 0
        '
        'lbl_SearchString
        '
        Me.lbl_SearchString.AutoSize = True
        Me.lbl_SearchString.Location = New System.Drawing.Point(841, 224)
        Me.lbl_SearchString.Name = "lbl_SearchString"
        Me.lbl_SearchString.Size = New System.Drawing.Size(86, 12)
        Me.lbl_SearchString.TabIndex = 240
        Me.lbl_SearchString.Text = "lbl_SearchString"
        Me.lbl_SearchString.Visible = False
        '
        'btn_upd_rank
        '
        Me.btn_upd_rank.BackColor = System.Drawing.Color.Gainsboro
        Me.btn_upd_rank.Location = New System.Drawing.Point(825, 240)
        Me.btn_upd_rank.Name = "btn_upd_rank"
        Me.btn_upd_rank.Size = New System.Drawing.Size(102, 30)
        Me.btn_upd_rank.TabIndex = 241
        Me.btn_upd_rank.Text = "一括変更"
        Me.btn_upd_rank.UseVisualStyleBackColor = False
        '
        'Label34
        '
        Me.Label34.Location = New System.Drawing.Point(461, 243)
        Me.Label34.Name = "Label34"
        Me.Label34.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label34.Size = New System.Drawing.Size(213, 24)
        Me.Label34.TabIndex = 242
        Me.Label34.Text = "この検索結果をランク一括変更しますか？"
        Me.Label34.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'cmb_upd_rank
        '
        Me.cmb_upd_rank.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmb_upd_rank.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cmb_upd_rank.FormattingEnabled = True
        Me.cmb_upd_rank.Location = New System.Drawing.Point(680, 243)
        Me.cmb_upd_rank.Name = "cmb_upd_rank"
        Me.cmb_upd_rank.Size = New System.Drawing.Size(127, 24)
        Me.cmb_upd_rank.TabIndex = 205
        '
        'txt_money
        '
        Me.txt_money.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt_money.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txt_money.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txt_money.LmitType = SybeRio.LimitTextBox.num_LmitType.NUMERIC
        Me.txt_money.Location = New System.Drawing.Point(668, 77)
        Me.txt_money.MaxLength = 8
        Me.txt_money.Name = "txt_money"
        Me.txt_money.Size = New System.Drawing.Size(115, 23)
        Me.txt_money.TabIndex = 13
        Me.txt_money.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label35
        '
        Me.Label35.Location = New System.Drawing.Point(230, 108)
        Me.Label35.Name = "Label35"
        Me.Label35.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label35.Size = New System.Drawing.Size(70, 22)
        Me.Label35.TabIndex = 205
        Me.Label35.Text = "工事形態が"
        Me.Label35.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'cmb_construction_form
        '
        Me.cmb_construction_form.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmb_construction_form.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cmb_construction_form.Items.AddRange(New Object() {"担当者1", "担当者2", "担当者3", "担当者4", "担当者5", "担当者6", "担当者7", "担当者8", "担当者9", "担当者10", "担当者11", "担当者12"})
        Me.cmb_construction_form.Location = New System.Drawing.Point(299, 106)
        Me.cmb_construction_form.Name = "cmb_construction_form"
        Me.cmb_construction_form.Size = New System.Drawing.Size(265, 24)
        Me.cmb_construction_form.TabIndex = 236
        '
        'Label36
        '
        Me.Label36.Location = New System.Drawing.Point(562, 108)
        Me.Label36.Name = "Label36"
        Me.Label36.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label36.Size = New System.Drawing.Size(48, 22)
        Me.Label36.TabIndex = 237
        Me.Label36.Text = "である"
        Me.Label36.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'frm_business_list
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(977, 697)
        Me.ControlBox = False
        Me.Controls.Add(Me.cmb_upd_rank)
        Me.Controls.Add(Me.Label34)
        Me.Controls.Add(Me.btn_upd_rank)
        Me.Controls.Add(Me.lbl_SearchString)
        Me.Controls.Add(Me.btn_output_list)
        Me.Controls.Add(Me.Label33)
        Me.Controls.Add(Me.btn_clear)
        Me.Controls.Add(Me.lbl_order_total)
        Me.Controls.Add(Me.Label32)
        Me.Controls.Add(Me.lbl_estimate_total)
        Me.Controls.Add(Me.Label31)
        Me.Controls.Add(Me.pic_rogo)
        Me.Controls.Add(Me.btn_to_business_menu)
        Me.Controls.Add(Me.btn_business)
        Me.Controls.Add(Me.btn_serch)
        Me.Controls.Add(Me.tab_search_list)
        Me.Controls.Add(Me.grp_search)
        Me.Controls.Add(Me.btn_top)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frm_business_list"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.grp_search.ResumeLayout(False)
        Me.grp_search.PerformLayout()
        Me.tab_search_list.ResumeLayout(False)
        Me.tab_negotiations.ResumeLayout(False)
        Me.tab_negotiations.PerformLayout()
        CType(Me.dg_negotiations, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tab_order.ResumeLayout(False)
        Me.tab_order.PerformLayout()
        CType(Me.dg_order, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage4.ResumeLayout(False)
        Me.TabPage4.PerformLayout()
        CType(Me.dg_delivery, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage3.ResumeLayout(False)
        Me.TabPage3.PerformLayout()
        CType(Me.dg_cancel, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage5.ResumeLayout(False)
        Me.TabPage5.PerformLayout()
        CType(Me.dg_all, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pic_rogo, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
