Partial Class frm_customer_info
    Inherits System.Windows.Forms.Form

    'メモ: 以下のプロシージャは、Windows フォーム デザイナで必要です。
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
        Me.dg_pet = New System.Windows.Forms.DataGridView
        Me.col_pet_edit = New System.Windows.Forms.DataGridViewButtonColumn
        Me.col_pet_del = New System.Windows.Forms.DataGridViewButtonColumn
        Me.col_pet_kind = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.col_pet_memo = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.col_pet_cd = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Button5 = New System.Windows.Forms.Button
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.grp_customer = New System.Windows.Forms.GroupBox
        Me.cmb_attribute2 = New System.Windows.Forms.ComboBox
        Me.lbl_attribute2 = New System.Windows.Forms.Label
        Me.cmb_attribute1 = New System.Windows.Forms.ComboBox
        Me.lbl_attribute1 = New System.Windows.Forms.Label
        Me.cmb_salesman = New System.Windows.Forms.ComboBox
        Me.Label56 = New System.Windows.Forms.Label
        Me.cmb_attribute = New System.Windows.Forms.ComboBox
        Me.cmb_cus_rank = New System.Windows.Forms.ComboBox
        Me.lbl_attribute = New System.Windows.Forms.Label
        Me.lbl_rank = New System.Windows.Forms.Label
        Me.txt_name_kana = New SybeRio.LimitTextBox
        Me.txt_mail_bottom = New SybeRio.LimitTextBox
        Me.txt_zip_bottom = New SybeRio.LimitTextBox
        Me.txt_mail_top = New SybeRio.LimitTextBox
        Me.txt_zip_top = New SybeRio.LimitTextBox
        Me.txt_fax_bottom = New SybeRio.LimitTextBox
        Me.txt_mobile_bottom = New SybeRio.LimitTextBox
        Me.txt_fax_middle = New SybeRio.LimitTextBox
        Me.txt_phone_bottom = New SybeRio.LimitTextBox
        Me.txt_fax_top = New SybeRio.LimitTextBox
        Me.txt_mobile_middle = New SybeRio.LimitTextBox
        Me.lbl_recognition = New System.Windows.Forms.Label
        Me.txt_mobile_top = New SybeRio.LimitTextBox
        Me.txt_phone_middle = New SybeRio.LimitTextBox
        Me.lbl_zip = New System.Windows.Forms.Label
        Me.txt_phone_top = New SybeRio.LimitTextBox
        Me.cmb_kind = New System.Windows.Forms.ComboBox
        Me.lbl_customer_cd = New System.Windows.Forms.Label
        Me.lbl_mail = New System.Windows.Forms.Label
        Me.lbl_name = New System.Windows.Forms.Label
        Me.lbl_name_kana = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.lbl_address = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.lbl_address2 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.lbl_phone = New System.Windows.Forms.Label
        Me.Label5 = New System.Windows.Forms.Label
        Me.lbl_birthday = New System.Windows.Forms.Label
        Me.cmb_day = New System.Windows.Forms.ComboBox
        Me.txt_customer_cd = New System.Windows.Forms.TextBox
        Me.cmb_month = New System.Windows.Forms.ComboBox
        Me.txt_recognition = New System.Windows.Forms.TextBox
        Me.cmb_year = New System.Windows.Forms.ComboBox
        Me.txt_name = New System.Windows.Forms.TextBox
        Me.Label9 = New System.Windows.Forms.Label
        Me.txt_address = New System.Windows.Forms.TextBox
        Me.Label8 = New System.Windows.Forms.Label
        Me.txt_address2 = New System.Windows.Forms.TextBox
        Me.Label7 = New System.Windows.Forms.Label
        Me.Label24 = New System.Windows.Forms.Label
        Me.Label6 = New System.Windows.Forms.Label
        Me.Label18 = New System.Windows.Forms.Label
        Me.cmb_sex = New System.Windows.Forms.ComboBox
        Me.Label17 = New System.Windows.Forms.Label
        Me.Label44 = New System.Windows.Forms.Label
        Me.txt_customer_memo = New System.Windows.Forms.TextBox
        Me.btn_customer_zip_search = New System.Windows.Forms.Button
        Me.lbl_kind = New System.Windows.Forms.Label
        Me.lbl_fax = New System.Windows.Forms.Label
        Me.lbl_sex = New System.Windows.Forms.Label
        Me.lbl_mobile = New System.Windows.Forms.Label
        Me.grp_house = New System.Windows.Forms.GroupBox
        Me.WebBrowser1 = New System.Windows.Forms.WebBrowser
        Me.btn_house_his = New System.Windows.Forms.Button
        Me.cmb_object_name = New System.Windows.Forms.ComboBox
        Me.Label20 = New System.Windows.Forms.Label
        Me.grp_house_2 = New System.Windows.Forms.Panel
        Me.txt_common_id = New SybeRio.LimitTextBox
        Me.Label35 = New System.Windows.Forms.Label
        Me.txt_house_memo = New System.Windows.Forms.TextBox
        Me.Label55 = New System.Windows.Forms.Label
        Me.txt_parking = New SybeRio.LimitTextBox
        Me.Label54 = New System.Windows.Forms.Label
        Me.txt_building_area = New SybeRio.LimitTextBox
        Me.txt_land_area = New SybeRio.LimitTextBox
        Me.cmb_building_unit = New System.Windows.Forms.ComboBox
        Me.cmb_land_unit = New System.Windows.Forms.ComboBox
        Me.Label53 = New System.Windows.Forms.Label
        Me.Label52 = New System.Windows.Forms.Label
        Me.cmb_layout = New System.Windows.Forms.ComboBox
        Me.cmb_build_years = New System.Windows.Forms.ComboBox
        Me.Label50 = New System.Windows.Forms.Label
        Me.Label51 = New System.Windows.Forms.Label
        Me.cmb_building_structure = New System.Windows.Forms.ComboBox
        Me.cmb_maker = New System.Windows.Forms.ComboBox
        Me.Label48 = New System.Windows.Forms.Label
        Me.Label49 = New System.Windows.Forms.Label
        Me.cmb_building_type = New System.Windows.Forms.ComboBox
        Me.cmb_Possession = New System.Windows.Forms.ComboBox
        Me.Label46 = New System.Windows.Forms.Label
        Me.Label47 = New System.Windows.Forms.Label
        Me.txt_fax_bottom_house = New SybeRio.LimitTextBox
        Me.txt_fax_middle_house = New SybeRio.LimitTextBox
        Me.Label41 = New System.Windows.Forms.Label
        Me.txt_fax_top_house = New SybeRio.LimitTextBox
        Me.Label42 = New System.Windows.Forms.Label
        Me.Label45 = New System.Windows.Forms.Label
        Me.txt_phone_bottom_house = New SybeRio.LimitTextBox
        Me.txt_phone_middle_house = New SybeRio.LimitTextBox
        Me.Label26 = New System.Windows.Forms.Label
        Me.txt_phone_top_house = New SybeRio.LimitTextBox
        Me.txt_address2_house = New System.Windows.Forms.TextBox
        Me.Label27 = New System.Windows.Forms.Label
        Me.Label25 = New System.Windows.Forms.Label
        Me.Label30 = New System.Windows.Forms.Label
        Me.txt_address_house = New System.Windows.Forms.TextBox
        Me.Label23 = New System.Windows.Forms.Label
        Me.txt_house_zip_bottom = New SybeRio.LimitTextBox
        Me.Label21 = New System.Windows.Forms.Label
        Me.txt_house_zip_top = New SybeRio.LimitTextBox
        Me.Label22 = New System.Windows.Forms.Label
        Me.btn_house_zip_search = New System.Windows.Forms.Button
        Me.btn_house_del = New System.Windows.Forms.Button
        Me.btn_house_edit = New System.Windows.Forms.Button
        Me.btn_house_new = New System.Windows.Forms.Button
        Me.btn_customer_cancel = New System.Windows.Forms.Button
        Me.btn_customer_modify = New System.Windows.Forms.Button
        Me.btn_customer_edit = New System.Windows.Forms.Button
        Me.btn_print = New System.Windows.Forms.Button
        Me.btn_map = New System.Windows.Forms.Button
        Me.btn_back = New System.Windows.Forms.Button
        Me.page_house2 = New System.Windows.Forms.TabPage
        Me.dg_intro = New System.Windows.Forms.DataGridView
        Me.col_intr_edit = New System.Windows.Forms.DataGridViewButtonColumn
        Me.col_intr_del = New System.Windows.Forms.DataGridViewButtonColumn
        Me.col_ref_code = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.col_intr_name = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.col_intr_name_kana = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.col_intr_phone = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Column14 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.col_intr_address = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.col_introducer_cd = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Label1 = New System.Windows.Forms.Label
        Me.btn_introducer_new = New System.Windows.Forms.Button
        Me.page_family = New System.Windows.Forms.TabPage
        Me.GroupBox3 = New System.Windows.Forms.GroupBox
        Me.btn_pet_new = New System.Windows.Forms.Button
        Me.GroupBox2 = New System.Windows.Forms.GroupBox
        Me.dg_family = New System.Windows.Forms.DataGridView
        Me.col_family_edit = New System.Windows.Forms.DataGridViewButtonColumn
        Me.col_family_del = New System.Windows.Forms.DataGridViewButtonColumn
        Me.col_family_name = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Column5 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Column6 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Column7 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Column8 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Column12 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Column9 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Column10 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Column11 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.col_family_cd = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.btn_family_new = New System.Windows.Forms.Button
        Me.tab_customer = New System.Windows.Forms.TabControl
        Me.page_job = New System.Windows.Forms.TabPage
        Me.grp_job = New System.Windows.Forms.Panel
        Me.txt_job_mail_bottom = New SybeRio.LimitTextBox
        Me.cmb_job = New System.Windows.Forms.ComboBox
        Me.txt_job_memo = New System.Windows.Forms.TextBox
        Me.Label36 = New System.Windows.Forms.Label
        Me.Label15 = New System.Windows.Forms.Label
        Me.Label37 = New System.Windows.Forms.Label
        Me.Label11 = New System.Windows.Forms.Label
        Me.Label14 = New System.Windows.Forms.Label
        Me.Label19 = New System.Windows.Forms.Label
        Me.Label13 = New System.Windows.Forms.Label
        Me.txt_corp_name = New System.Windows.Forms.TextBox
        Me.Label61 = New System.Windows.Forms.Label
        Me.txt_job_mail_top = New SybeRio.LimitTextBox
        Me.Label40 = New System.Windows.Forms.Label
        Me.Label16 = New System.Windows.Forms.Label
        Me.txt_job_address2 = New System.Windows.Forms.TextBox
        Me.Label29 = New System.Windows.Forms.Label
        Me.Label12 = New System.Windows.Forms.Label
        Me.txt_section = New System.Windows.Forms.TextBox
        Me.txt_job_address = New System.Windows.Forms.TextBox
        Me.txt_job_fax_bottom = New SybeRio.LimitTextBox
        Me.Label10 = New System.Windows.Forms.Label
        Me.txt_post = New System.Windows.Forms.TextBox
        Me.txt_job_phone_top = New SybeRio.LimitTextBox
        Me.txt_job_fax_middle = New SybeRio.LimitTextBox
        Me.txt_job_zip_bottom = New SybeRio.LimitTextBox
        Me.Label28 = New System.Windows.Forms.Label
        Me.txt_job_phone_middle = New SybeRio.LimitTextBox
        Me.txt_job_zip_top = New SybeRio.LimitTextBox
        Me.txt_job_fax_top = New SybeRio.LimitTextBox
        Me.txt_job_phone_bottom = New SybeRio.LimitTextBox
        Me.Label31 = New System.Windows.Forms.Label
        Me.btn_job_zip_search = New System.Windows.Forms.Button
        Me.txt_job_direct_bottom = New SybeRio.LimitTextBox
        Me.txt_job_direct_top = New SybeRio.LimitTextBox
        Me.Label43 = New System.Windows.Forms.Label
        Me.Label39 = New System.Windows.Forms.Label
        Me.Label32 = New System.Windows.Forms.Label
        Me.Label38 = New System.Windows.Forms.Label
        Me.txt_job_direct_middle = New SybeRio.LimitTextBox
        Me.Label33 = New System.Windows.Forms.Label
        Me.btn_job_cancel = New System.Windows.Forms.Button
        Me.btn_job_modify = New System.Windows.Forms.Button
        Me.btn_job_edit = New System.Windows.Forms.Button
        Me.page_history = New System.Windows.Forms.TabPage
        Me.btn_his_search = New System.Windows.Forms.Button
        Me.dg_history = New System.Windows.Forms.DataGridView
        Me.col_history_edit = New System.Windows.Forms.DataGridViewButtonColumn
        Me.col_history_del = New System.Windows.Forms.DataGridViewButtonColumn
        Me.Column1 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Column2 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.col_history_subject = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.col_history_memo = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.col_history_cd = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.cmb_sales_kind = New System.Windows.Forms.ComboBox
        Me.Label34 = New System.Windows.Forms.Label
        Me.btn_history_new = New System.Windows.Forms.Button
        Me.pic_rogo = New System.Windows.Forms.PictureBox
        Me.SaveFDlg = New System.Windows.Forms.SaveFileDialog
        Me.btn_house_map = New System.Windows.Forms.Button
        CType(Me.dg_pet, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox1.SuspendLayout()
        Me.grp_customer.SuspendLayout()
        Me.grp_house.SuspendLayout()
        Me.grp_house_2.SuspendLayout()
        Me.page_house2.SuspendLayout()
        CType(Me.dg_intro, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.page_family.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        CType(Me.dg_family, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tab_customer.SuspendLayout()
        Me.page_job.SuspendLayout()
        Me.grp_job.SuspendLayout()
        Me.page_history.SuspendLayout()
        CType(Me.dg_history, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pic_rogo, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'dg_pet
        '
        Me.dg_pet.AllowUserToAddRows = False
        Me.dg_pet.AllowUserToDeleteRows = False
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle1.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle1.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        DataGridViewCellStyle1.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle1.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dg_pet.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle1
        Me.dg_pet.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dg_pet.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.col_pet_edit, Me.col_pet_del, Me.col_pet_kind, Me.col_pet_memo, Me.col_pet_cd})
        Me.dg_pet.Location = New System.Drawing.Point(16, 41)
        Me.dg_pet.Name = "dg_pet"
        Me.dg_pet.ReadOnly = True
        Me.dg_pet.RowHeadersVisible = False
        Me.dg_pet.RowTemplate.Height = 21
        Me.dg_pet.Size = New System.Drawing.Size(873, 69)
        Me.dg_pet.TabIndex = 5
        '
        'col_pet_edit
        '
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle2.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle2.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle2.NullValue = "変更する"
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.Color.Black
        Me.col_pet_edit.DefaultCellStyle = DataGridViewCellStyle2
        Me.col_pet_edit.Frozen = True
        Me.col_pet_edit.HeaderText = "変更"
        Me.col_pet_edit.Name = "col_pet_edit"
        Me.col_pet_edit.ReadOnly = True
        Me.col_pet_edit.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.col_pet_edit.Width = 60
        '
        'col_pet_del
        '
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle3.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle3.ForeColor = System.Drawing.Color.Red
        DataGridViewCellStyle3.NullValue = "削除する"
        DataGridViewCellStyle3.SelectionBackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle3.SelectionForeColor = System.Drawing.Color.Red
        Me.col_pet_del.DefaultCellStyle = DataGridViewCellStyle3
        Me.col_pet_del.Frozen = True
        Me.col_pet_del.HeaderText = "削除"
        Me.col_pet_del.Name = "col_pet_del"
        Me.col_pet_del.ReadOnly = True
        Me.col_pet_del.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.col_pet_del.Width = 60
        '
        'col_pet_kind
        '
        Me.col_pet_kind.DataPropertyName = "KIND"
        DataGridViewCellStyle4.BackColor = System.Drawing.Color.White
        DataGridViewCellStyle4.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle4.SelectionBackColor = System.Drawing.Color.White
        DataGridViewCellStyle4.SelectionForeColor = System.Drawing.Color.Black
        Me.col_pet_kind.DefaultCellStyle = DataGridViewCellStyle4
        Me.col_pet_kind.HeaderText = "種類"
        Me.col_pet_kind.Name = "col_pet_kind"
        Me.col_pet_kind.ReadOnly = True
        Me.col_pet_kind.Width = 320
        '
        'col_pet_memo
        '
        Me.col_pet_memo.DataPropertyName = "MEMO"
        DataGridViewCellStyle5.BackColor = System.Drawing.Color.White
        DataGridViewCellStyle5.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle5.SelectionBackColor = System.Drawing.Color.White
        DataGridViewCellStyle5.SelectionForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle5.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.col_pet_memo.DefaultCellStyle = DataGridViewCellStyle5
        Me.col_pet_memo.HeaderText = "メモ"
        Me.col_pet_memo.Name = "col_pet_memo"
        Me.col_pet_memo.ReadOnly = True
        Me.col_pet_memo.Width = 430
        '
        'col_pet_cd
        '
        Me.col_pet_cd.DataPropertyName = "PET_CD"
        Me.col_pet_cd.HeaderText = "ペットコード"
        Me.col_pet_cd.Name = "col_pet_cd"
        Me.col_pet_cd.ReadOnly = True
        Me.col_pet_cd.Visible = False
        '
        'Button5
        '
        Me.Button5.BackgroundImage = My.Resources.Resources.to_a
        Me.Button5.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.Button5.Location = New System.Drawing.Point(24, 2)
        Me.Button5.Name = "Button5"
        Me.Button5.Size = New System.Drawing.Size(184, 36)
        Me.Button5.TabIndex = 2
        '
        'GroupBox1
        '
        Me.GroupBox1.BackColor = System.Drawing.Color.White
        Me.GroupBox1.Controls.Add(Me.grp_customer)
        Me.GroupBox1.Controls.Add(Me.grp_house)
        Me.GroupBox1.Controls.Add(Me.btn_customer_cancel)
        Me.GroupBox1.Controls.Add(Me.btn_customer_modify)
        Me.GroupBox1.Controls.Add(Me.btn_customer_edit)
        Me.GroupBox1.Location = New System.Drawing.Point(24, 44)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.GroupBox1.Size = New System.Drawing.Size(937, 380)
        Me.GroupBox1.TabIndex = 3
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "顧客情報"
        '
        'grp_customer
        '
        Me.grp_customer.BackColor = System.Drawing.Color.FromArgb(CType(CType(130, Byte), Integer), CType(CType(195, Byte), Integer), CType(CType(240, Byte), Integer))
        Me.grp_customer.Controls.Add(Me.cmb_attribute2)
        Me.grp_customer.Controls.Add(Me.lbl_attribute2)
        Me.grp_customer.Controls.Add(Me.cmb_attribute1)
        Me.grp_customer.Controls.Add(Me.lbl_attribute1)
        Me.grp_customer.Controls.Add(Me.cmb_salesman)
        Me.grp_customer.Controls.Add(Me.Label56)
        Me.grp_customer.Controls.Add(Me.cmb_attribute)
        Me.grp_customer.Controls.Add(Me.cmb_cus_rank)
        Me.grp_customer.Controls.Add(Me.lbl_attribute)
        Me.grp_customer.Controls.Add(Me.lbl_rank)
        Me.grp_customer.Controls.Add(Me.txt_name_kana)
        Me.grp_customer.Controls.Add(Me.txt_mail_bottom)
        Me.grp_customer.Controls.Add(Me.txt_zip_bottom)
        Me.grp_customer.Controls.Add(Me.txt_mail_top)
        Me.grp_customer.Controls.Add(Me.txt_zip_top)
        Me.grp_customer.Controls.Add(Me.txt_fax_bottom)
        Me.grp_customer.Controls.Add(Me.txt_mobile_bottom)
        Me.grp_customer.Controls.Add(Me.txt_fax_middle)
        Me.grp_customer.Controls.Add(Me.txt_phone_bottom)
        Me.grp_customer.Controls.Add(Me.txt_fax_top)
        Me.grp_customer.Controls.Add(Me.txt_mobile_middle)
        Me.grp_customer.Controls.Add(Me.lbl_recognition)
        Me.grp_customer.Controls.Add(Me.txt_mobile_top)
        Me.grp_customer.Controls.Add(Me.txt_phone_middle)
        Me.grp_customer.Controls.Add(Me.lbl_zip)
        Me.grp_customer.Controls.Add(Me.txt_phone_top)
        Me.grp_customer.Controls.Add(Me.cmb_kind)
        Me.grp_customer.Controls.Add(Me.lbl_customer_cd)
        Me.grp_customer.Controls.Add(Me.lbl_mail)
        Me.grp_customer.Controls.Add(Me.lbl_name)
        Me.grp_customer.Controls.Add(Me.lbl_name_kana)
        Me.grp_customer.Controls.Add(Me.Label2)
        Me.grp_customer.Controls.Add(Me.lbl_address)
        Me.grp_customer.Controls.Add(Me.Label3)
        Me.grp_customer.Controls.Add(Me.lbl_address2)
        Me.grp_customer.Controls.Add(Me.Label4)
        Me.grp_customer.Controls.Add(Me.lbl_phone)
        Me.grp_customer.Controls.Add(Me.Label5)
        Me.grp_customer.Controls.Add(Me.lbl_birthday)
        Me.grp_customer.Controls.Add(Me.cmb_day)
        Me.grp_customer.Controls.Add(Me.txt_customer_cd)
        Me.grp_customer.Controls.Add(Me.cmb_month)
        Me.grp_customer.Controls.Add(Me.txt_recognition)
        Me.grp_customer.Controls.Add(Me.cmb_year)
        Me.grp_customer.Controls.Add(Me.txt_name)
        Me.grp_customer.Controls.Add(Me.Label9)
        Me.grp_customer.Controls.Add(Me.txt_address)
        Me.grp_customer.Controls.Add(Me.Label8)
        Me.grp_customer.Controls.Add(Me.txt_address2)
        Me.grp_customer.Controls.Add(Me.Label7)
        Me.grp_customer.Controls.Add(Me.Label24)
        Me.grp_customer.Controls.Add(Me.Label6)
        Me.grp_customer.Controls.Add(Me.Label18)
        Me.grp_customer.Controls.Add(Me.cmb_sex)
        Me.grp_customer.Controls.Add(Me.Label17)
        Me.grp_customer.Controls.Add(Me.Label44)
        Me.grp_customer.Controls.Add(Me.txt_customer_memo)
        Me.grp_customer.Controls.Add(Me.btn_customer_zip_search)
        Me.grp_customer.Controls.Add(Me.lbl_kind)
        Me.grp_customer.Controls.Add(Me.lbl_fax)
        Me.grp_customer.Controls.Add(Me.lbl_sex)
        Me.grp_customer.Controls.Add(Me.lbl_mobile)
        Me.grp_customer.Location = New System.Drawing.Point(12, 12)
        Me.grp_customer.Name = "grp_customer"
        Me.grp_customer.Size = New System.Drawing.Size(481, 340)
        Me.grp_customer.TabIndex = 243
        Me.grp_customer.TabStop = False
        Me.grp_customer.Text = "顧客基本情報"
        '
        'cmb_attribute2
        '
        Me.cmb_attribute2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmb_attribute2.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cmb_attribute2.Items.AddRange(New Object() {"", "○"})
        Me.cmb_attribute2.Location = New System.Drawing.Point(223, 267)
        Me.cmb_attribute2.Name = "cmb_attribute2"
        Me.cmb_attribute2.Size = New System.Drawing.Size(54, 23)
        Me.cmb_attribute2.TabIndex = 255
        '
        'lbl_attribute2
        '
        Me.lbl_attribute2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_attribute2.Location = New System.Drawing.Point(141, 267)
        Me.lbl_attribute2.Name = "lbl_attribute2"
        Me.lbl_attribute2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbl_attribute2.Size = New System.Drawing.Size(82, 23)
        Me.lbl_attribute2.TabIndex = 254
        Me.lbl_attribute2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'cmb_attribute1
        '
        Me.cmb_attribute1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmb_attribute1.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cmb_attribute1.Items.AddRange(New Object() {"", "○"})
        Me.cmb_attribute1.Location = New System.Drawing.Point(88, 267)
        Me.cmb_attribute1.Name = "cmb_attribute1"
        Me.cmb_attribute1.Size = New System.Drawing.Size(54, 23)
        Me.cmb_attribute1.TabIndex = 253
        '
        'lbl_attribute1
        '
        Me.lbl_attribute1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_attribute1.Location = New System.Drawing.Point(6, 266)
        Me.lbl_attribute1.Name = "lbl_attribute1"
        Me.lbl_attribute1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbl_attribute1.Size = New System.Drawing.Size(82, 23)
        Me.lbl_attribute1.TabIndex = 252
        Me.lbl_attribute1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'cmb_salesman
        '
        Me.cmb_salesman.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmb_salesman.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cmb_salesman.Items.AddRange(New Object() {"担当者1", "担当者2", "担当者3", "担当者4", "担当者5", "担当者6", "担当者7", "担当者8", "担当者9", "担当者10", "担当者11", "担当者12"})
        Me.cmb_salesman.Location = New System.Drawing.Point(304, 243)
        Me.cmb_salesman.Name = "cmb_salesman"
        Me.cmb_salesman.Size = New System.Drawing.Size(110, 24)
        Me.cmb_salesman.TabIndex = 250
        '
        'Label56
        '
        Me.Label56.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label56.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label56.ForeColor = System.Drawing.Color.Black
        Me.Label56.Location = New System.Drawing.Point(242, 244)
        Me.Label56.Name = "Label56"
        Me.Label56.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label56.Size = New System.Drawing.Size(62, 23)
        Me.Label56.TabIndex = 251
        Me.Label56.Text = "担当者"
        Me.Label56.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'cmb_attribute
        '
        Me.cmb_attribute.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmb_attribute.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cmb_attribute.Items.AddRange(New Object() {"", "○"})
        Me.cmb_attribute.Location = New System.Drawing.Point(395, 267)
        Me.cmb_attribute.Name = "cmb_attribute"
        Me.cmb_attribute.Size = New System.Drawing.Size(54, 23)
        Me.cmb_attribute.TabIndex = 243
        '
        'cmb_cus_rank
        '
        Me.cmb_cus_rank.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmb_cus_rank.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cmb_cus_rank.Items.AddRange(New Object() {""})
        Me.cmb_cus_rank.Location = New System.Drawing.Point(88, 243)
        Me.cmb_cus_rank.Name = "cmb_cus_rank"
        Me.cmb_cus_rank.Size = New System.Drawing.Size(154, 24)
        Me.cmb_cus_rank.TabIndex = 242
        '
        'lbl_attribute
        '
        Me.lbl_attribute.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_attribute.Location = New System.Drawing.Point(277, 267)
        Me.lbl_attribute.Name = "lbl_attribute"
        Me.lbl_attribute.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbl_attribute.Size = New System.Drawing.Size(118, 23)
        Me.lbl_attribute.TabIndex = 241
        Me.lbl_attribute.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_rank
        '
        Me.lbl_rank.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_rank.Location = New System.Drawing.Point(6, 243)
        Me.lbl_rank.Name = "lbl_rank"
        Me.lbl_rank.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbl_rank.Size = New System.Drawing.Size(82, 23)
        Me.lbl_rank.TabIndex = 240
        Me.lbl_rank.Text = "ランク"
        Me.lbl_rank.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txt_name_kana
        '
        Me.txt_name_kana.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt_name_kana.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txt_name_kana.ImeMode = System.Windows.Forms.ImeMode.Katakana
        Me.txt_name_kana.LmitType = SybeRio.LimitTextBox.num_LmitType.ZENKAKU_KANA
        Me.txt_name_kana.Location = New System.Drawing.Point(323, 36)
        Me.txt_name_kana.MaxLength = 40
        Me.txt_name_kana.Name = "txt_name_kana"
        Me.txt_name_kana.Size = New System.Drawing.Size(147, 23)
        Me.txt_name_kana.TabIndex = 4
        '
        'txt_mail_bottom
        '
        Me.txt_mail_bottom.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt_mail_bottom.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txt_mail_bottom.ImeMode = System.Windows.Forms.ImeMode.Alpha
        Me.txt_mail_bottom.LmitType = SybeRio.LimitTextBox.num_LmitType.MAIL
        Me.txt_mail_bottom.Location = New System.Drawing.Point(245, 197)
        Me.txt_mail_bottom.MaxLength = 50
        Me.txt_mail_bottom.Name = "txt_mail_bottom"
        Me.txt_mail_bottom.Size = New System.Drawing.Size(198, 23)
        Me.txt_mail_bottom.TabIndex = 19
        '
        'txt_zip_bottom
        '
        Me.txt_zip_bottom.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt_zip_bottom.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txt_zip_bottom.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txt_zip_bottom.LmitType = SybeRio.LimitTextBox.num_LmitType.NUMERIC
        Me.txt_zip_bottom.Location = New System.Drawing.Point(152, 59)
        Me.txt_zip_bottom.MaxLength = 4
        Me.txt_zip_bottom.Name = "txt_zip_bottom"
        Me.txt_zip_bottom.Size = New System.Drawing.Size(65, 23)
        Me.txt_zip_bottom.TabIndex = 6
        Me.txt_zip_bottom.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txt_mail_top
        '
        Me.txt_mail_top.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt_mail_top.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txt_mail_top.ImeMode = System.Windows.Forms.ImeMode.Alpha
        Me.txt_mail_top.LmitType = SybeRio.LimitTextBox.num_LmitType.MAIL
        Me.txt_mail_top.Location = New System.Drawing.Point(88, 197)
        Me.txt_mail_top.MaxLength = 50
        Me.txt_mail_top.Name = "txt_mail_top"
        Me.txt_mail_top.Size = New System.Drawing.Size(135, 23)
        Me.txt_mail_top.TabIndex = 18
        '
        'txt_zip_top
        '
        Me.txt_zip_top.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt_zip_top.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txt_zip_top.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txt_zip_top.LmitType = SybeRio.LimitTextBox.num_LmitType.NUMERIC
        Me.txt_zip_top.Location = New System.Drawing.Point(88, 59)
        Me.txt_zip_top.MaxLength = 3
        Me.txt_zip_top.Name = "txt_zip_top"
        Me.txt_zip_top.Size = New System.Drawing.Size(48, 23)
        Me.txt_zip_top.TabIndex = 5
        Me.txt_zip_top.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txt_fax_bottom
        '
        Me.txt_fax_bottom.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt_fax_bottom.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txt_fax_bottom.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txt_fax_bottom.LmitType = SybeRio.LimitTextBox.num_LmitType.NUMERIC
        Me.txt_fax_bottom.Location = New System.Drawing.Point(216, 174)
        Me.txt_fax_bottom.MaxLength = 4
        Me.txt_fax_bottom.Name = "txt_fax_bottom"
        Me.txt_fax_bottom.Size = New System.Drawing.Size(48, 23)
        Me.txt_fax_bottom.TabIndex = 17
        Me.txt_fax_bottom.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txt_mobile_bottom
        '
        Me.txt_mobile_bottom.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt_mobile_bottom.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txt_mobile_bottom.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txt_mobile_bottom.LmitType = SybeRio.LimitTextBox.num_LmitType.NUMERIC
        Me.txt_mobile_bottom.Location = New System.Drawing.Point(216, 151)
        Me.txt_mobile_bottom.MaxLength = 4
        Me.txt_mobile_bottom.Name = "txt_mobile_bottom"
        Me.txt_mobile_bottom.Size = New System.Drawing.Size(48, 23)
        Me.txt_mobile_bottom.TabIndex = 14
        Me.txt_mobile_bottom.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txt_fax_middle
        '
        Me.txt_fax_middle.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt_fax_middle.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txt_fax_middle.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txt_fax_middle.LmitType = SybeRio.LimitTextBox.num_LmitType.NUMERIC
        Me.txt_fax_middle.Location = New System.Drawing.Point(152, 174)
        Me.txt_fax_middle.MaxLength = 4
        Me.txt_fax_middle.Name = "txt_fax_middle"
        Me.txt_fax_middle.Size = New System.Drawing.Size(48, 23)
        Me.txt_fax_middle.TabIndex = 16
        Me.txt_fax_middle.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txt_phone_bottom
        '
        Me.txt_phone_bottom.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt_phone_bottom.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txt_phone_bottom.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txt_phone_bottom.LmitType = SybeRio.LimitTextBox.num_LmitType.NUMERIC
        Me.txt_phone_bottom.Location = New System.Drawing.Point(216, 128)
        Me.txt_phone_bottom.MaxLength = 4
        Me.txt_phone_bottom.Name = "txt_phone_bottom"
        Me.txt_phone_bottom.Size = New System.Drawing.Size(48, 23)
        Me.txt_phone_bottom.TabIndex = 11
        Me.txt_phone_bottom.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txt_fax_top
        '
        Me.txt_fax_top.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt_fax_top.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txt_fax_top.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txt_fax_top.LmitType = SybeRio.LimitTextBox.num_LmitType.NUMERIC
        Me.txt_fax_top.Location = New System.Drawing.Point(88, 174)
        Me.txt_fax_top.MaxLength = 5
        Me.txt_fax_top.Name = "txt_fax_top"
        Me.txt_fax_top.Size = New System.Drawing.Size(48, 23)
        Me.txt_fax_top.TabIndex = 15
        Me.txt_fax_top.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txt_mobile_middle
        '
        Me.txt_mobile_middle.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt_mobile_middle.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txt_mobile_middle.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txt_mobile_middle.LmitType = SybeRio.LimitTextBox.num_LmitType.NUMERIC
        Me.txt_mobile_middle.Location = New System.Drawing.Point(152, 151)
        Me.txt_mobile_middle.MaxLength = 4
        Me.txt_mobile_middle.Name = "txt_mobile_middle"
        Me.txt_mobile_middle.Size = New System.Drawing.Size(48, 23)
        Me.txt_mobile_middle.TabIndex = 13
        Me.txt_mobile_middle.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'lbl_recognition
        '
        Me.lbl_recognition.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_recognition.Location = New System.Drawing.Point(219, 13)
        Me.lbl_recognition.Name = "lbl_recognition"
        Me.lbl_recognition.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbl_recognition.Size = New System.Drawing.Size(104, 23)
        Me.lbl_recognition.TabIndex = 188
        Me.lbl_recognition.Text = "顧客認識番号"
        Me.lbl_recognition.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txt_mobile_top
        '
        Me.txt_mobile_top.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt_mobile_top.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txt_mobile_top.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txt_mobile_top.LmitType = SybeRio.LimitTextBox.num_LmitType.NUMERIC
        Me.txt_mobile_top.Location = New System.Drawing.Point(88, 151)
        Me.txt_mobile_top.MaxLength = 5
        Me.txt_mobile_top.Name = "txt_mobile_top"
        Me.txt_mobile_top.Size = New System.Drawing.Size(48, 23)
        Me.txt_mobile_top.TabIndex = 12
        Me.txt_mobile_top.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txt_phone_middle
        '
        Me.txt_phone_middle.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt_phone_middle.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txt_phone_middle.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txt_phone_middle.LmitType = SybeRio.LimitTextBox.num_LmitType.NUMERIC
        Me.txt_phone_middle.Location = New System.Drawing.Point(152, 128)
        Me.txt_phone_middle.MaxLength = 4
        Me.txt_phone_middle.Name = "txt_phone_middle"
        Me.txt_phone_middle.Size = New System.Drawing.Size(48, 23)
        Me.txt_phone_middle.TabIndex = 10
        Me.txt_phone_middle.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'lbl_zip
        '
        Me.lbl_zip.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_zip.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lbl_zip.ForeColor = System.Drawing.Color.Blue
        Me.lbl_zip.Location = New System.Drawing.Point(6, 59)
        Me.lbl_zip.Name = "lbl_zip"
        Me.lbl_zip.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbl_zip.Size = New System.Drawing.Size(82, 23)
        Me.lbl_zip.TabIndex = 194
        Me.lbl_zip.Text = "郵便番号"
        Me.lbl_zip.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txt_phone_top
        '
        Me.txt_phone_top.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt_phone_top.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txt_phone_top.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txt_phone_top.LmitType = SybeRio.LimitTextBox.num_LmitType.NUMERIC
        Me.txt_phone_top.Location = New System.Drawing.Point(88, 128)
        Me.txt_phone_top.MaxLength = 5
        Me.txt_phone_top.Name = "txt_phone_top"
        Me.txt_phone_top.Size = New System.Drawing.Size(48, 23)
        Me.txt_phone_top.TabIndex = 9
        Me.txt_phone_top.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'cmb_kind
        '
        Me.cmb_kind.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmb_kind.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cmb_kind.Items.AddRange(New Object() {"", "法人", "個人"})
        Me.cmb_kind.Location = New System.Drawing.Point(357, 151)
        Me.cmb_kind.Name = "cmb_kind"
        Me.cmb_kind.Size = New System.Drawing.Size(75, 23)
        Me.cmb_kind.TabIndex = 24
        '
        'lbl_customer_cd
        '
        Me.lbl_customer_cd.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_customer_cd.Location = New System.Drawing.Point(6, 13)
        Me.lbl_customer_cd.Name = "lbl_customer_cd"
        Me.lbl_customer_cd.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbl_customer_cd.Size = New System.Drawing.Size(82, 23)
        Me.lbl_customer_cd.TabIndex = 186
        Me.lbl_customer_cd.Text = "顧客コード"
        Me.lbl_customer_cd.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_mail
        '
        Me.lbl_mail.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_mail.Location = New System.Drawing.Point(6, 197)
        Me.lbl_mail.Name = "lbl_mail"
        Me.lbl_mail.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbl_mail.Size = New System.Drawing.Size(82, 23)
        Me.lbl_mail.TabIndex = 229
        Me.lbl_mail.Text = "メールアドレス"
        Me.lbl_mail.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_name
        '
        Me.lbl_name.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_name.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lbl_name.ForeColor = System.Drawing.Color.Blue
        Me.lbl_name.Location = New System.Drawing.Point(6, 36)
        Me.lbl_name.Name = "lbl_name"
        Me.lbl_name.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbl_name.Size = New System.Drawing.Size(82, 23)
        Me.lbl_name.TabIndex = 189
        Me.lbl_name.Text = "氏名"
        Me.lbl_name.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_name_kana
        '
        Me.lbl_name_kana.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_name_kana.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lbl_name_kana.ForeColor = System.Drawing.Color.Blue
        Me.lbl_name_kana.Location = New System.Drawing.Point(219, 36)
        Me.lbl_name_kana.Name = "lbl_name_kana"
        Me.lbl_name_kana.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbl_name_kana.Size = New System.Drawing.Size(104, 23)
        Me.lbl_name_kana.TabIndex = 192
        Me.lbl_name_kana.Text = "カナ"
        Me.lbl_name_kana.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label2
        '
        Me.Label2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label2.Location = New System.Drawing.Point(223, 197)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(22, 23)
        Me.Label2.TabIndex = 225
        Me.Label2.Text = "@"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_address
        '
        Me.lbl_address.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_address.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lbl_address.ForeColor = System.Drawing.Color.Blue
        Me.lbl_address.Location = New System.Drawing.Point(6, 82)
        Me.lbl_address.Name = "lbl_address"
        Me.lbl_address.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbl_address.Size = New System.Drawing.Size(82, 23)
        Me.lbl_address.TabIndex = 196
        Me.lbl_address.Text = "お客様住所"
        Me.lbl_address.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label3
        '
        Me.Label3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label3.Location = New System.Drawing.Point(282, 220)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(22, 23)
        Me.Label3.TabIndex = 224
        Me.Label3.Text = "日"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_address2
        '
        Me.lbl_address2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_address2.Font = New System.Drawing.Font("MS UI Gothic", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lbl_address2.Location = New System.Drawing.Point(6, 105)
        Me.lbl_address2.Name = "lbl_address2"
        Me.lbl_address2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbl_address2.Size = New System.Drawing.Size(82, 23)
        Me.lbl_address2.TabIndex = 197
        Me.lbl_address2.Text = "(マンション名など)"
        Me.lbl_address2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label4
        '
        Me.Label4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label4.Location = New System.Drawing.Point(220, 220)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(22, 23)
        Me.Label4.TabIndex = 223
        Me.Label4.Text = "月"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_phone
        '
        Me.lbl_phone.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_phone.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lbl_phone.ForeColor = System.Drawing.Color.Blue
        Me.lbl_phone.Location = New System.Drawing.Point(6, 128)
        Me.lbl_phone.Name = "lbl_phone"
        Me.lbl_phone.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbl_phone.Size = New System.Drawing.Size(82, 23)
        Me.lbl_phone.TabIndex = 199
        Me.lbl_phone.Text = "電話番号1"
        Me.lbl_phone.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label5
        '
        Me.Label5.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label5.Location = New System.Drawing.Point(152, 220)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(22, 23)
        Me.Label5.TabIndex = 222
        Me.Label5.Text = "年"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_birthday
        '
        Me.lbl_birthday.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_birthday.Location = New System.Drawing.Point(6, 220)
        Me.lbl_birthday.Name = "lbl_birthday"
        Me.lbl_birthday.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbl_birthday.Size = New System.Drawing.Size(82, 23)
        Me.lbl_birthday.TabIndex = 206
        Me.lbl_birthday.Text = "生年月日"
        Me.lbl_birthday.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'cmb_day
        '
        Me.cmb_day.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmb_day.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cmb_day.Items.AddRange(New Object() {"", "01", "02", "03", "04", "05", "06", "07", "08", "09", "10", "11", "12", "13", "14", "15", "16", "17", "18", "19", "20", "21", "22", "23", "24", "25", "26", "27", "28", "29", "30", "31"})
        Me.cmb_day.Location = New System.Drawing.Point(242, 220)
        Me.cmb_day.Name = "cmb_day"
        Me.cmb_day.Size = New System.Drawing.Size(39, 24)
        Me.cmb_day.TabIndex = 22
        '
        'txt_customer_cd
        '
        Me.txt_customer_cd.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt_customer_cd.Enabled = False
        Me.txt_customer_cd.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txt_customer_cd.Location = New System.Drawing.Point(88, 13)
        Me.txt_customer_cd.MaxLength = 100
        Me.txt_customer_cd.Name = "txt_customer_cd"
        Me.txt_customer_cd.Size = New System.Drawing.Size(131, 23)
        Me.txt_customer_cd.TabIndex = 1
        '
        'cmb_month
        '
        Me.cmb_month.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmb_month.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cmb_month.Items.AddRange(New Object() {"", "01", "02", "03", "04", "05", "06", "07", "08", "09", "10", "11", "12"})
        Me.cmb_month.Location = New System.Drawing.Point(174, 220)
        Me.cmb_month.Name = "cmb_month"
        Me.cmb_month.Size = New System.Drawing.Size(45, 24)
        Me.cmb_month.TabIndex = 21
        '
        'txt_recognition
        '
        Me.txt_recognition.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt_recognition.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txt_recognition.Location = New System.Drawing.Point(323, 13)
        Me.txt_recognition.MaxLength = 25
        Me.txt_recognition.Name = "txt_recognition"
        Me.txt_recognition.Size = New System.Drawing.Size(147, 23)
        Me.txt_recognition.TabIndex = 2
        '
        'cmb_year
        '
        Me.cmb_year.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmb_year.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cmb_year.Items.AddRange(New Object() {"1900", "1901", "1902", "1903", "1904", "1905", "1906", "1907", "1908", "1909", "1910", "1911", "1912", "1913", "1914", "1915", "1916", "1917", "1918", "1919", "1920", "1921", "1922", "1923", "1924", "1925", "1926", "1927", "1928", "1929", "1930", "1931", "1932", "1933", "1934", "1935", "1936", "1937", "1938", "1939", "1940", "1941", "1942", "1943", "1944", "1945", "1946", "1947", "1948", "1949", "1950", "1951", "1952", "1953", "1954", "1955", "1956", "1957", "1958", "1959", "1960", "1961", "1962", "1963", "1964", "1965", "1966", "1967", "1968", "1969", "1970", "1971", "1972", "1973", "1974", "1975", "1976", "1977", "1978", "1979", "1980", "1981", "1982", "1983", "1984", "1985", "1986", "1987", "1988", "1989", "1990", "1991", "1992", "1993", "1994", "1995", "1996", "1997", "1998", "1999", "2000", "2001", "2002", "2003", "2004", "2005", "2006", "2007"})
        Me.cmb_year.Location = New System.Drawing.Point(88, 220)
        Me.cmb_year.Name = "cmb_year"
        Me.cmb_year.Size = New System.Drawing.Size(63, 24)
        Me.cmb_year.TabIndex = 20
        '
        'txt_name
        '
        Me.txt_name.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt_name.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txt_name.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.txt_name.Location = New System.Drawing.Point(88, 36)
        Me.txt_name.MaxLength = 40
        Me.txt_name.Name = "txt_name"
        Me.txt_name.Size = New System.Drawing.Size(131, 23)
        Me.txt_name.TabIndex = 3
        '
        'Label9
        '
        Me.Label9.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label9.Location = New System.Drawing.Point(200, 174)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(16, 23)
        Me.Label9.TabIndex = 217
        Me.Label9.Text = "-"
        Me.Label9.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txt_address
        '
        Me.txt_address.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt_address.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txt_address.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.txt_address.Location = New System.Drawing.Point(88, 82)
        Me.txt_address.MaxLength = 300
        Me.txt_address.Name = "txt_address"
        Me.txt_address.Size = New System.Drawing.Size(382, 23)
        Me.txt_address.TabIndex = 7
        '
        'Label8
        '
        Me.Label8.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label8.Location = New System.Drawing.Point(136, 174)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(16, 23)
        Me.Label8.TabIndex = 216
        Me.Label8.Text = "-"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txt_address2
        '
        Me.txt_address2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt_address2.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txt_address2.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.txt_address2.Location = New System.Drawing.Point(88, 105)
        Me.txt_address2.MaxLength = 150
        Me.txt_address2.Name = "txt_address2"
        Me.txt_address2.Size = New System.Drawing.Size(382, 23)
        Me.txt_address2.TabIndex = 8
        '
        'Label7
        '
        Me.Label7.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label7.Location = New System.Drawing.Point(200, 151)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(16, 23)
        Me.Label7.TabIndex = 215
        Me.Label7.Text = "-"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label24
        '
        Me.Label24.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label24.Location = New System.Drawing.Point(136, 59)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(16, 23)
        Me.Label24.TabIndex = 211
        Me.Label24.Text = "-"
        Me.Label24.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label6
        '
        Me.Label6.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label6.Location = New System.Drawing.Point(136, 151)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(16, 23)
        Me.Label6.TabIndex = 214
        Me.Label6.Text = "-"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label18
        '
        Me.Label18.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label18.Location = New System.Drawing.Point(136, 128)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(16, 23)
        Me.Label18.TabIndex = 212
        Me.Label18.Text = "-"
        Me.Label18.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'cmb_sex
        '
        Me.cmb_sex.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmb_sex.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cmb_sex.Items.AddRange(New Object() {"", "男", "女"})
        Me.cmb_sex.Location = New System.Drawing.Point(357, 127)
        Me.cmb_sex.Name = "cmb_sex"
        Me.cmb_sex.Size = New System.Drawing.Size(75, 23)
        Me.cmb_sex.TabIndex = 23
        '
        'Label17
        '
        Me.Label17.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label17.Location = New System.Drawing.Point(200, 128)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(16, 23)
        Me.Label17.TabIndex = 213
        Me.Label17.Text = "-"
        Me.Label17.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label44
        '
        Me.Label44.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label44.Location = New System.Drawing.Point(6, 289)
        Me.Label44.Name = "Label44"
        Me.Label44.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label44.Size = New System.Drawing.Size(82, 46)
        Me.Label44.TabIndex = 227
        Me.Label44.Text = "メモ" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "(200文字)"
        Me.Label44.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txt_customer_memo
        '
        Me.txt_customer_memo.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt_customer_memo.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txt_customer_memo.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.txt_customer_memo.Location = New System.Drawing.Point(88, 290)
        Me.txt_customer_memo.MaxLength = 200
        Me.txt_customer_memo.Multiline = True
        Me.txt_customer_memo.Name = "txt_customer_memo"
        Me.txt_customer_memo.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txt_customer_memo.Size = New System.Drawing.Size(382, 45)
        Me.txt_customer_memo.TabIndex = 25
        '
        'btn_customer_zip_search
        '
        Me.btn_customer_zip_search.BackColor = System.Drawing.Color.Gainsboro
        Me.btn_customer_zip_search.Location = New System.Drawing.Point(217, 59)
        Me.btn_customer_zip_search.Name = "btn_customer_zip_search"
        Me.btn_customer_zip_search.Size = New System.Drawing.Size(111, 23)
        Me.btn_customer_zip_search.TabIndex = 218
        Me.btn_customer_zip_search.TabStop = False
        Me.btn_customer_zip_search.Text = "郵便番号から入力"
        Me.btn_customer_zip_search.UseVisualStyleBackColor = False
        '
        'lbl_kind
        '
        Me.lbl_kind.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_kind.Location = New System.Drawing.Point(264, 151)
        Me.lbl_kind.Name = "lbl_kind"
        Me.lbl_kind.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbl_kind.Size = New System.Drawing.Size(93, 23)
        Me.lbl_kind.TabIndex = 209
        Me.lbl_kind.Text = "個人法人種別"
        Me.lbl_kind.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_fax
        '
        Me.lbl_fax.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_fax.Location = New System.Drawing.Point(6, 174)
        Me.lbl_fax.Name = "lbl_fax"
        Me.lbl_fax.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbl_fax.Size = New System.Drawing.Size(82, 23)
        Me.lbl_fax.TabIndex = 201
        Me.lbl_fax.Text = "FAX"
        Me.lbl_fax.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_sex
        '
        Me.lbl_sex.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_sex.Location = New System.Drawing.Point(264, 128)
        Me.lbl_sex.Name = "lbl_sex"
        Me.lbl_sex.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbl_sex.Size = New System.Drawing.Size(93, 23)
        Me.lbl_sex.TabIndex = 208
        Me.lbl_sex.Text = "性別"
        Me.lbl_sex.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_mobile
        '
        Me.lbl_mobile.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_mobile.Location = New System.Drawing.Point(6, 151)
        Me.lbl_mobile.Name = "lbl_mobile"
        Me.lbl_mobile.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbl_mobile.Size = New System.Drawing.Size(82, 23)
        Me.lbl_mobile.TabIndex = 204
        Me.lbl_mobile.Text = "電話番号2"
        Me.lbl_mobile.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'grp_house
        '
        Me.grp_house.BackColor = System.Drawing.Color.FromArgb(CType(CType(130, Byte), Integer), CType(CType(195, Byte), Integer), CType(CType(240, Byte), Integer))
        Me.grp_house.Controls.Add(Me.WebBrowser1)
        Me.grp_house.Controls.Add(Me.btn_house_his)
        Me.grp_house.Controls.Add(Me.cmb_object_name)
        Me.grp_house.Controls.Add(Me.Label20)
        Me.grp_house.Controls.Add(Me.grp_house_2)
        Me.grp_house.Controls.Add(Me.btn_house_del)
        Me.grp_house.Controls.Add(Me.btn_house_edit)
        Me.grp_house.Controls.Add(Me.btn_house_new)
        Me.grp_house.Location = New System.Drawing.Point(499, 12)
        Me.grp_house.Name = "grp_house"
        Me.grp_house.Size = New System.Drawing.Size(432, 340)
        Me.grp_house.TabIndex = 242
        Me.grp_house.TabStop = False
        Me.grp_house.Text = "物件基本情報"
        '
        'WebBrowser1
        '
        Me.WebBrowser1.Location = New System.Drawing.Point(101, 13)
        Me.WebBrowser1.Name = "WebBrowser1"
        Me.WebBrowser1.Size = New System.Drawing.Size(0, 0)
        Me.WebBrowser1.TabIndex = 249
        '
        'btn_house_his
        '
        Me.btn_house_his.BackColor = System.Drawing.Color.Gainsboro
        Me.btn_house_his.Location = New System.Drawing.Point(125, 9)
        Me.btn_house_his.Name = "btn_house_his"
        Me.btn_house_his.Size = New System.Drawing.Size(70, 24)
        Me.btn_house_his.TabIndex = 248
        Me.btn_house_his.Text = "住宅履歴"
        Me.btn_house_his.UseVisualStyleBackColor = False
        '
        'cmb_object_name
        '
        Me.cmb_object_name.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmb_object_name.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cmb_object_name.Items.AddRange(New Object() {""})
        Me.cmb_object_name.Location = New System.Drawing.Point(89, 34)
        Me.cmb_object_name.Name = "cmb_object_name"
        Me.cmb_object_name.Size = New System.Drawing.Size(338, 24)
        Me.cmb_object_name.TabIndex = 29
        '
        'Label20
        '
        Me.Label20.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label20.Location = New System.Drawing.Point(7, 35)
        Me.Label20.Name = "Label20"
        Me.Label20.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label20.Size = New System.Drawing.Size(82, 23)
        Me.Label20.TabIndex = 244
        Me.Label20.Text = "物件名"
        Me.Label20.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'grp_house_2
        '
        Me.grp_house_2.Controls.Add(Me.txt_common_id)
        Me.grp_house_2.Controls.Add(Me.Label35)
        Me.grp_house_2.Controls.Add(Me.txt_house_memo)
        Me.grp_house_2.Controls.Add(Me.Label55)
        Me.grp_house_2.Controls.Add(Me.txt_parking)
        Me.grp_house_2.Controls.Add(Me.Label54)
        Me.grp_house_2.Controls.Add(Me.txt_building_area)
        Me.grp_house_2.Controls.Add(Me.txt_land_area)
        Me.grp_house_2.Controls.Add(Me.cmb_building_unit)
        Me.grp_house_2.Controls.Add(Me.cmb_land_unit)
        Me.grp_house_2.Controls.Add(Me.Label53)
        Me.grp_house_2.Controls.Add(Me.Label52)
        Me.grp_house_2.Controls.Add(Me.cmb_layout)
        Me.grp_house_2.Controls.Add(Me.cmb_build_years)
        Me.grp_house_2.Controls.Add(Me.Label50)
        Me.grp_house_2.Controls.Add(Me.Label51)
        Me.grp_house_2.Controls.Add(Me.cmb_building_structure)
        Me.grp_house_2.Controls.Add(Me.cmb_maker)
        Me.grp_house_2.Controls.Add(Me.Label48)
        Me.grp_house_2.Controls.Add(Me.Label49)
        Me.grp_house_2.Controls.Add(Me.cmb_building_type)
        Me.grp_house_2.Controls.Add(Me.cmb_Possession)
        Me.grp_house_2.Controls.Add(Me.Label46)
        Me.grp_house_2.Controls.Add(Me.Label47)
        Me.grp_house_2.Controls.Add(Me.txt_fax_bottom_house)
        Me.grp_house_2.Controls.Add(Me.txt_fax_middle_house)
        Me.grp_house_2.Controls.Add(Me.Label41)
        Me.grp_house_2.Controls.Add(Me.txt_fax_top_house)
        Me.grp_house_2.Controls.Add(Me.Label42)
        Me.grp_house_2.Controls.Add(Me.Label45)
        Me.grp_house_2.Controls.Add(Me.txt_phone_bottom_house)
        Me.grp_house_2.Controls.Add(Me.txt_phone_middle_house)
        Me.grp_house_2.Controls.Add(Me.Label26)
        Me.grp_house_2.Controls.Add(Me.txt_phone_top_house)
        Me.grp_house_2.Controls.Add(Me.txt_address2_house)
        Me.grp_house_2.Controls.Add(Me.Label27)
        Me.grp_house_2.Controls.Add(Me.Label25)
        Me.grp_house_2.Controls.Add(Me.Label30)
        Me.grp_house_2.Controls.Add(Me.txt_address_house)
        Me.grp_house_2.Controls.Add(Me.Label23)
        Me.grp_house_2.Controls.Add(Me.txt_house_zip_bottom)
        Me.grp_house_2.Controls.Add(Me.Label21)
        Me.grp_house_2.Controls.Add(Me.txt_house_zip_top)
        Me.grp_house_2.Controls.Add(Me.Label22)
        Me.grp_house_2.Controls.Add(Me.btn_house_zip_search)
        Me.grp_house_2.Location = New System.Drawing.Point(4, 53)
        Me.grp_house_2.Name = "grp_house_2"
        Me.grp_house_2.Size = New System.Drawing.Size(427, 286)
        Me.grp_house_2.TabIndex = 247
        '
        'txt_common_id
        '
        Me.txt_common_id.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt_common_id.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txt_common_id.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txt_common_id.LmitType = SybeRio.LimitTextBox.num_LmitType.ALPHANUM
        Me.txt_common_id.Location = New System.Drawing.Point(85, 217)
        Me.txt_common_id.MaxLength = 32
        Me.txt_common_id.Name = "txt_common_id"
        Me.txt_common_id.Size = New System.Drawing.Size(321, 23)
        Me.txt_common_id.TabIndex = 52
        '
        'Label35
        '
        Me.Label35.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label35.Location = New System.Drawing.Point(3, 216)
        Me.Label35.Name = "Label35"
        Me.Label35.Size = New System.Drawing.Size(82, 24)
        Me.Label35.TabIndex = 322
        Me.Label35.Text = "共通ID"
        Me.Label35.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txt_house_memo
        '
        Me.txt_house_memo.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt_house_memo.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txt_house_memo.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.txt_house_memo.Location = New System.Drawing.Point(85, 240)
        Me.txt_house_memo.MaxLength = 200
        Me.txt_house_memo.Multiline = True
        Me.txt_house_memo.Name = "txt_house_memo"
        Me.txt_house_memo.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txt_house_memo.Size = New System.Drawing.Size(338, 42)
        Me.txt_house_memo.TabIndex = 53
        '
        'Label55
        '
        Me.Label55.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label55.Location = New System.Drawing.Point(3, 240)
        Me.Label55.Name = "Label55"
        Me.Label55.Size = New System.Drawing.Size(82, 42)
        Me.Label55.TabIndex = 320
        Me.Label55.Text = "メモ" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "(200文字)"
        Me.Label55.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txt_parking
        '
        Me.txt_parking.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt_parking.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txt_parking.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txt_parking.LmitType = SybeRio.LimitTextBox.num_LmitType.NUMERIC
        Me.txt_parking.Location = New System.Drawing.Point(343, 96)
        Me.txt_parking.MaxLength = 2
        Me.txt_parking.Name = "txt_parking"
        Me.txt_parking.Size = New System.Drawing.Size(71, 23)
        Me.txt_parking.TabIndex = 41
        Me.txt_parking.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label54
        '
        Me.Label54.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label54.Location = New System.Drawing.Point(261, 96)
        Me.Label54.Name = "Label54"
        Me.Label54.Size = New System.Drawing.Size(82, 24)
        Me.Label54.TabIndex = 318
        Me.Label54.Text = "駐車場台数"
        Me.Label54.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txt_building_area
        '
        Me.txt_building_area.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt_building_area.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txt_building_area.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txt_building_area.LmitType = SybeRio.LimitTextBox.num_LmitType.DECIMAL_NUM
        Me.txt_building_area.Location = New System.Drawing.Point(292, 193)
        Me.txt_building_area.MaxLength = 5
        Me.txt_building_area.Name = "txt_building_area"
        Me.txt_building_area.Size = New System.Drawing.Size(71, 23)
        Me.txt_building_area.TabIndex = 50
        Me.txt_building_area.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txt_land_area
        '
        Me.txt_land_area.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt_land_area.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txt_land_area.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txt_land_area.LmitType = SybeRio.LimitTextBox.num_LmitType.DECIMAL_NUM
        Me.txt_land_area.Location = New System.Drawing.Point(85, 193)
        Me.txt_land_area.MaxLength = 5
        Me.txt_land_area.Name = "txt_land_area"
        Me.txt_land_area.Size = New System.Drawing.Size(71, 23)
        Me.txt_land_area.TabIndex = 48
        Me.txt_land_area.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'cmb_building_unit
        '
        Me.cmb_building_unit.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmb_building_unit.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cmb_building_unit.Items.AddRange(New Object() {"㎡", "坪"})
        Me.cmb_building_unit.Location = New System.Drawing.Point(363, 192)
        Me.cmb_building_unit.Name = "cmb_building_unit"
        Me.cmb_building_unit.Size = New System.Drawing.Size(60, 24)
        Me.cmb_building_unit.TabIndex = 51
        '
        'cmb_land_unit
        '
        Me.cmb_land_unit.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmb_land_unit.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cmb_land_unit.Items.AddRange(New Object() {"㎡", "坪"})
        Me.cmb_land_unit.Location = New System.Drawing.Point(155, 192)
        Me.cmb_land_unit.Name = "cmb_land_unit"
        Me.cmb_land_unit.Size = New System.Drawing.Size(55, 24)
        Me.cmb_land_unit.TabIndex = 49
        '
        'Label53
        '
        Me.Label53.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label53.Location = New System.Drawing.Point(211, 192)
        Me.Label53.Name = "Label53"
        Me.Label53.Size = New System.Drawing.Size(81, 23)
        Me.Label53.TabIndex = 317
        Me.Label53.Text = "建築面積"
        Me.Label53.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label52
        '
        Me.Label52.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label52.Location = New System.Drawing.Point(3, 192)
        Me.Label52.Name = "Label52"
        Me.Label52.Size = New System.Drawing.Size(82, 24)
        Me.Label52.TabIndex = 312
        Me.Label52.Text = "土地面積"
        Me.Label52.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'cmb_layout
        '
        Me.cmb_layout.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmb_layout.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cmb_layout.Location = New System.Drawing.Point(292, 168)
        Me.cmb_layout.Name = "cmb_layout"
        Me.cmb_layout.Size = New System.Drawing.Size(131, 24)
        Me.cmb_layout.TabIndex = 47
        '
        'cmb_build_years
        '
        Me.cmb_build_years.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmb_build_years.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cmb_build_years.Location = New System.Drawing.Point(85, 168)
        Me.cmb_build_years.Name = "cmb_build_years"
        Me.cmb_build_years.Size = New System.Drawing.Size(125, 24)
        Me.cmb_build_years.TabIndex = 46
        '
        'Label50
        '
        Me.Label50.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label50.Location = New System.Drawing.Point(211, 168)
        Me.Label50.Name = "Label50"
        Me.Label50.Size = New System.Drawing.Size(81, 24)
        Me.Label50.TabIndex = 311
        Me.Label50.Text = "間取り"
        Me.Label50.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label51
        '
        Me.Label51.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label51.Location = New System.Drawing.Point(3, 168)
        Me.Label51.Name = "Label51"
        Me.Label51.Size = New System.Drawing.Size(82, 24)
        Me.Label51.TabIndex = 310
        Me.Label51.Text = "築年度"
        Me.Label51.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'cmb_building_structure
        '
        Me.cmb_building_structure.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmb_building_structure.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cmb_building_structure.Location = New System.Drawing.Point(292, 144)
        Me.cmb_building_structure.Name = "cmb_building_structure"
        Me.cmb_building_structure.Size = New System.Drawing.Size(131, 24)
        Me.cmb_building_structure.TabIndex = 45
        '
        'cmb_maker
        '
        Me.cmb_maker.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmb_maker.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cmb_maker.Location = New System.Drawing.Point(85, 144)
        Me.cmb_maker.Name = "cmb_maker"
        Me.cmb_maker.Size = New System.Drawing.Size(125, 24)
        Me.cmb_maker.TabIndex = 44
        '
        'Label48
        '
        Me.Label48.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label48.Location = New System.Drawing.Point(211, 144)
        Me.Label48.Name = "Label48"
        Me.Label48.Size = New System.Drawing.Size(81, 24)
        Me.Label48.TabIndex = 307
        Me.Label48.Text = "建築構造"
        Me.Label48.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label49
        '
        Me.Label49.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label49.Location = New System.Drawing.Point(3, 144)
        Me.Label49.Name = "Label49"
        Me.Label49.Size = New System.Drawing.Size(82, 24)
        Me.Label49.TabIndex = 306
        Me.Label49.Text = "ハウスメーカー"
        Me.Label49.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'cmb_building_type
        '
        Me.cmb_building_type.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmb_building_type.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cmb_building_type.Location = New System.Drawing.Point(292, 120)
        Me.cmb_building_type.Name = "cmb_building_type"
        Me.cmb_building_type.Size = New System.Drawing.Size(131, 24)
        Me.cmb_building_type.TabIndex = 43
        '
        'cmb_Possession
        '
        Me.cmb_Possession.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmb_Possession.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cmb_Possession.Location = New System.Drawing.Point(85, 120)
        Me.cmb_Possession.Name = "cmb_Possession"
        Me.cmb_Possession.Size = New System.Drawing.Size(125, 24)
        Me.cmb_Possession.TabIndex = 42
        '
        'Label46
        '
        Me.Label46.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label46.Location = New System.Drawing.Point(211, 120)
        Me.Label46.Name = "Label46"
        Me.Label46.Size = New System.Drawing.Size(81, 24)
        Me.Label46.TabIndex = 303
        Me.Label46.Text = "建築形態"
        Me.Label46.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label47
        '
        Me.Label47.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label47.Location = New System.Drawing.Point(3, 120)
        Me.Label47.Name = "Label47"
        Me.Label47.Size = New System.Drawing.Size(82, 24)
        Me.Label47.TabIndex = 302
        Me.Label47.Text = "所有形態"
        Me.Label47.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txt_fax_bottom_house
        '
        Me.txt_fax_bottom_house.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt_fax_bottom_house.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txt_fax_bottom_house.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txt_fax_bottom_house.LmitType = SybeRio.LimitTextBox.num_LmitType.NUMERIC
        Me.txt_fax_bottom_house.Location = New System.Drawing.Point(213, 97)
        Me.txt_fax_bottom_house.MaxLength = 4
        Me.txt_fax_bottom_house.Name = "txt_fax_bottom_house"
        Me.txt_fax_bottom_house.Size = New System.Drawing.Size(48, 23)
        Me.txt_fax_bottom_house.TabIndex = 40
        Me.txt_fax_bottom_house.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txt_fax_middle_house
        '
        Me.txt_fax_middle_house.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt_fax_middle_house.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txt_fax_middle_house.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txt_fax_middle_house.LmitType = SybeRio.LimitTextBox.num_LmitType.NUMERIC
        Me.txt_fax_middle_house.Location = New System.Drawing.Point(149, 97)
        Me.txt_fax_middle_house.MaxLength = 4
        Me.txt_fax_middle_house.Name = "txt_fax_middle_house"
        Me.txt_fax_middle_house.Size = New System.Drawing.Size(48, 23)
        Me.txt_fax_middle_house.TabIndex = 39
        Me.txt_fax_middle_house.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label41
        '
        Me.Label41.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label41.Location = New System.Drawing.Point(3, 97)
        Me.Label41.Name = "Label41"
        Me.Label41.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label41.Size = New System.Drawing.Size(82, 23)
        Me.Label41.TabIndex = 299
        Me.Label41.Text = "FAX"
        Me.Label41.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txt_fax_top_house
        '
        Me.txt_fax_top_house.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt_fax_top_house.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txt_fax_top_house.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txt_fax_top_house.LmitType = SybeRio.LimitTextBox.num_LmitType.NUMERIC
        Me.txt_fax_top_house.Location = New System.Drawing.Point(85, 97)
        Me.txt_fax_top_house.MaxLength = 5
        Me.txt_fax_top_house.Name = "txt_fax_top_house"
        Me.txt_fax_top_house.Size = New System.Drawing.Size(48, 23)
        Me.txt_fax_top_house.TabIndex = 38
        Me.txt_fax_top_house.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label42
        '
        Me.Label42.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label42.Location = New System.Drawing.Point(133, 97)
        Me.Label42.Name = "Label42"
        Me.Label42.Size = New System.Drawing.Size(16, 23)
        Me.Label42.TabIndex = 297
        Me.Label42.Text = "-"
        Me.Label42.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label45
        '
        Me.Label45.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label45.Location = New System.Drawing.Point(197, 97)
        Me.Label45.Name = "Label45"
        Me.Label45.Size = New System.Drawing.Size(16, 23)
        Me.Label45.TabIndex = 298
        Me.Label45.Text = "-"
        Me.Label45.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txt_phone_bottom_house
        '
        Me.txt_phone_bottom_house.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt_phone_bottom_house.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txt_phone_bottom_house.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txt_phone_bottom_house.LmitType = SybeRio.LimitTextBox.num_LmitType.NUMERIC
        Me.txt_phone_bottom_house.Location = New System.Drawing.Point(213, 74)
        Me.txt_phone_bottom_house.MaxLength = 4
        Me.txt_phone_bottom_house.Name = "txt_phone_bottom_house"
        Me.txt_phone_bottom_house.Size = New System.Drawing.Size(48, 23)
        Me.txt_phone_bottom_house.TabIndex = 37
        Me.txt_phone_bottom_house.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txt_phone_middle_house
        '
        Me.txt_phone_middle_house.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt_phone_middle_house.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txt_phone_middle_house.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txt_phone_middle_house.LmitType = SybeRio.LimitTextBox.num_LmitType.NUMERIC
        Me.txt_phone_middle_house.Location = New System.Drawing.Point(149, 74)
        Me.txt_phone_middle_house.MaxLength = 4
        Me.txt_phone_middle_house.Name = "txt_phone_middle_house"
        Me.txt_phone_middle_house.Size = New System.Drawing.Size(48, 23)
        Me.txt_phone_middle_house.TabIndex = 36
        Me.txt_phone_middle_house.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label26
        '
        Me.Label26.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label26.Location = New System.Drawing.Point(3, 74)
        Me.Label26.Name = "Label26"
        Me.Label26.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label26.Size = New System.Drawing.Size(82, 23)
        Me.Label26.TabIndex = 293
        Me.Label26.Text = "電話番号"
        Me.Label26.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txt_phone_top_house
        '
        Me.txt_phone_top_house.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt_phone_top_house.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txt_phone_top_house.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txt_phone_top_house.LmitType = SybeRio.LimitTextBox.num_LmitType.NUMERIC
        Me.txt_phone_top_house.Location = New System.Drawing.Point(85, 74)
        Me.txt_phone_top_house.MaxLength = 5
        Me.txt_phone_top_house.Name = "txt_phone_top_house"
        Me.txt_phone_top_house.Size = New System.Drawing.Size(48, 23)
        Me.txt_phone_top_house.TabIndex = 35
        Me.txt_phone_top_house.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txt_address2_house
        '
        Me.txt_address2_house.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt_address2_house.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txt_address2_house.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.txt_address2_house.Location = New System.Drawing.Point(85, 51)
        Me.txt_address2_house.MaxLength = 150
        Me.txt_address2_house.Name = "txt_address2_house"
        Me.txt_address2_house.Size = New System.Drawing.Size(338, 23)
        Me.txt_address2_house.TabIndex = 34
        '
        'Label27
        '
        Me.Label27.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label27.Location = New System.Drawing.Point(133, 74)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(16, 23)
        Me.Label27.TabIndex = 287
        Me.Label27.Text = "-"
        Me.Label27.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label25
        '
        Me.Label25.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label25.Font = New System.Drawing.Font("MS UI Gothic", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label25.Location = New System.Drawing.Point(3, 51)
        Me.Label25.Name = "Label25"
        Me.Label25.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label25.Size = New System.Drawing.Size(82, 23)
        Me.Label25.TabIndex = 278
        Me.Label25.Text = "(マンション名など)"
        Me.Label25.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label30
        '
        Me.Label30.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label30.Location = New System.Drawing.Point(197, 74)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(16, 23)
        Me.Label30.TabIndex = 290
        Me.Label30.Text = "-"
        Me.Label30.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txt_address_house
        '
        Me.txt_address_house.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt_address_house.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txt_address_house.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.txt_address_house.Location = New System.Drawing.Point(85, 28)
        Me.txt_address_house.MaxLength = 150
        Me.txt_address_house.Name = "txt_address_house"
        Me.txt_address_house.Size = New System.Drawing.Size(338, 23)
        Me.txt_address_house.TabIndex = 33
        '
        'Label23
        '
        Me.Label23.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label23.Location = New System.Drawing.Point(3, 28)
        Me.Label23.Name = "Label23"
        Me.Label23.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label23.Size = New System.Drawing.Size(82, 23)
        Me.Label23.TabIndex = 291
        Me.Label23.Text = "物件住所"
        Me.Label23.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txt_house_zip_bottom
        '
        Me.txt_house_zip_bottom.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt_house_zip_bottom.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txt_house_zip_bottom.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txt_house_zip_bottom.LmitType = SybeRio.LimitTextBox.num_LmitType.NUMERIC
        Me.txt_house_zip_bottom.Location = New System.Drawing.Point(149, 5)
        Me.txt_house_zip_bottom.MaxLength = 4
        Me.txt_house_zip_bottom.Name = "txt_house_zip_bottom"
        Me.txt_house_zip_bottom.Size = New System.Drawing.Size(65, 23)
        Me.txt_house_zip_bottom.TabIndex = 31
        Me.txt_house_zip_bottom.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label21
        '
        Me.Label21.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label21.Location = New System.Drawing.Point(3, 5)
        Me.Label21.Name = "Label21"
        Me.Label21.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label21.Size = New System.Drawing.Size(82, 23)
        Me.Label21.TabIndex = 289
        Me.Label21.Text = "郵便番号"
        Me.Label21.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txt_house_zip_top
        '
        Me.txt_house_zip_top.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt_house_zip_top.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txt_house_zip_top.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txt_house_zip_top.LmitType = SybeRio.LimitTextBox.num_LmitType.NUMERIC
        Me.txt_house_zip_top.Location = New System.Drawing.Point(85, 5)
        Me.txt_house_zip_top.MaxLength = 3
        Me.txt_house_zip_top.Name = "txt_house_zip_top"
        Me.txt_house_zip_top.Size = New System.Drawing.Size(48, 23)
        Me.txt_house_zip_top.TabIndex = 30
        Me.txt_house_zip_top.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label22
        '
        Me.Label22.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label22.Location = New System.Drawing.Point(133, 5)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(16, 23)
        Me.Label22.TabIndex = 286
        Me.Label22.Text = "-"
        Me.Label22.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'btn_house_zip_search
        '
        Me.btn_house_zip_search.BackColor = System.Drawing.Color.Gainsboro
        Me.btn_house_zip_search.Location = New System.Drawing.Point(214, 5)
        Me.btn_house_zip_search.Name = "btn_house_zip_search"
        Me.btn_house_zip_search.Size = New System.Drawing.Size(111, 23)
        Me.btn_house_zip_search.TabIndex = 32
        Me.btn_house_zip_search.TabStop = False
        Me.btn_house_zip_search.Text = "郵便番号から入力"
        Me.btn_house_zip_search.UseVisualStyleBackColor = False
        '
        'btn_house_del
        '
        Me.btn_house_del.BackColor = System.Drawing.Color.Gainsboro
        Me.btn_house_del.ForeColor = System.Drawing.Color.Red
        Me.btn_house_del.Location = New System.Drawing.Point(353, 9)
        Me.btn_house_del.Name = "btn_house_del"
        Me.btn_house_del.Size = New System.Drawing.Size(70, 24)
        Me.btn_house_del.TabIndex = 28
        Me.btn_house_del.Text = "削除"
        Me.btn_house_del.UseVisualStyleBackColor = False
        '
        'btn_house_edit
        '
        Me.btn_house_edit.BackColor = System.Drawing.Color.Gainsboro
        Me.btn_house_edit.Location = New System.Drawing.Point(277, 9)
        Me.btn_house_edit.Name = "btn_house_edit"
        Me.btn_house_edit.Size = New System.Drawing.Size(70, 24)
        Me.btn_house_edit.TabIndex = 27
        Me.btn_house_edit.Text = "詳細"
        Me.btn_house_edit.UseVisualStyleBackColor = False
        '
        'btn_house_new
        '
        Me.btn_house_new.BackColor = System.Drawing.Color.Gainsboro
        Me.btn_house_new.Location = New System.Drawing.Point(201, 9)
        Me.btn_house_new.Name = "btn_house_new"
        Me.btn_house_new.Size = New System.Drawing.Size(70, 24)
        Me.btn_house_new.TabIndex = 26
        Me.btn_house_new.Text = "新規登録"
        Me.btn_house_new.UseVisualStyleBackColor = False
        '
        'btn_customer_cancel
        '
        Me.btn_customer_cancel.BackColor = System.Drawing.Color.Gainsboro
        Me.btn_customer_cancel.Location = New System.Drawing.Point(551, 354)
        Me.btn_customer_cancel.Name = "btn_customer_cancel"
        Me.btn_customer_cancel.Size = New System.Drawing.Size(75, 23)
        Me.btn_customer_cancel.TabIndex = 24
        Me.btn_customer_cancel.Text = "キャンセル"
        Me.btn_customer_cancel.UseVisualStyleBackColor = False
        '
        'btn_customer_modify
        '
        Me.btn_customer_modify.BackColor = System.Drawing.Color.Gainsboro
        Me.btn_customer_modify.Location = New System.Drawing.Point(439, 354)
        Me.btn_customer_modify.Name = "btn_customer_modify"
        Me.btn_customer_modify.Size = New System.Drawing.Size(75, 23)
        Me.btn_customer_modify.TabIndex = 23
        Me.btn_customer_modify.Text = "適用する"
        Me.btn_customer_modify.UseVisualStyleBackColor = False
        '
        'btn_customer_edit
        '
        Me.btn_customer_edit.BackColor = System.Drawing.Color.Gainsboro
        Me.btn_customer_edit.Location = New System.Drawing.Point(335, 354)
        Me.btn_customer_edit.Name = "btn_customer_edit"
        Me.btn_customer_edit.Size = New System.Drawing.Size(75, 23)
        Me.btn_customer_edit.TabIndex = 22
        Me.btn_customer_edit.Text = "修正する"
        Me.btn_customer_edit.UseVisualStyleBackColor = False
        '
        'btn_print
        '
        Me.btn_print.BackColor = System.Drawing.Color.Gainsboro
        Me.btn_print.Location = New System.Drawing.Point(349, 2)
        Me.btn_print.Name = "btn_print"
        Me.btn_print.Size = New System.Drawing.Size(160, 36)
        Me.btn_print.TabIndex = 102
        Me.btn_print.Text = "顧客情報を帳票出力する"
        Me.btn_print.UseVisualStyleBackColor = False
        '
        'btn_map
        '
        Me.btn_map.BackColor = System.Drawing.Color.Gainsboro
        Me.btn_map.Location = New System.Drawing.Point(523, 1)
        Me.btn_map.Name = "btn_map"
        Me.btn_map.Size = New System.Drawing.Size(152, 21)
        Me.btn_map.TabIndex = 103
        Me.btn_map.Text = "顧客住所地図を表示する"
        Me.btn_map.UseVisualStyleBackColor = False
        '
        'btn_back
        '
        Me.btn_back.BackColor = System.Drawing.Color.Gainsboro
        Me.btn_back.Location = New System.Drawing.Point(223, 2)
        Me.btn_back.Name = "btn_back"
        Me.btn_back.Size = New System.Drawing.Size(112, 36)
        Me.btn_back.TabIndex = 104
        Me.btn_back.Text = "検索ページに戻る"
        Me.btn_back.UseVisualStyleBackColor = False
        '
        'page_house2
        '
        Me.page_house2.BackColor = System.Drawing.Color.FromArgb(CType(CType(130, Byte), Integer), CType(CType(195, Byte), Integer), CType(CType(240, Byte), Integer))
        Me.page_house2.Controls.Add(Me.dg_intro)
        Me.page_house2.Controls.Add(Me.Label1)
        Me.page_house2.Controls.Add(Me.btn_introducer_new)
        Me.page_house2.Location = New System.Drawing.Point(4, 21)
        Me.page_house2.Name = "page_house2"
        Me.page_house2.Size = New System.Drawing.Size(929, 237)
        Me.page_house2.TabIndex = 5
        Me.page_house2.Text = "紹介者情報"
        '
        'dg_intro
        '
        Me.dg_intro.AllowUserToAddRows = False
        Me.dg_intro.AllowUserToDeleteRows = False
        DataGridViewCellStyle6.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle6.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle6.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        DataGridViewCellStyle6.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle6.SelectionBackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle6.SelectionForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle6.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dg_intro.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle6
        Me.dg_intro.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dg_intro.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.col_intr_edit, Me.col_intr_del, Me.col_ref_code, Me.col_intr_name, Me.col_intr_name_kana, Me.col_intr_phone, Me.Column14, Me.col_intr_address, Me.col_introducer_cd})
        Me.dg_intro.Location = New System.Drawing.Point(14, 65)
        Me.dg_intro.Name = "dg_intro"
        Me.dg_intro.ReadOnly = True
        Me.dg_intro.RowHeadersVisible = False
        Me.dg_intro.RowTemplate.Height = 21
        Me.dg_intro.Size = New System.Drawing.Size(903, 170)
        Me.dg_intro.TabIndex = 12
        '
        'col_intr_edit
        '
        DataGridViewCellStyle7.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle7.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle7.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle7.NullValue = "確認する"
        DataGridViewCellStyle7.SelectionBackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle7.SelectionForeColor = System.Drawing.Color.Black
        Me.col_intr_edit.DefaultCellStyle = DataGridViewCellStyle7
        Me.col_intr_edit.Frozen = True
        Me.col_intr_edit.HeaderText = "確認"
        Me.col_intr_edit.Name = "col_intr_edit"
        Me.col_intr_edit.ReadOnly = True
        Me.col_intr_edit.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.col_intr_edit.Width = 60
        '
        'col_intr_del
        '
        DataGridViewCellStyle8.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle8.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle8.ForeColor = System.Drawing.Color.Red
        DataGridViewCellStyle8.NullValue = "削除する"
        DataGridViewCellStyle8.SelectionBackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle8.SelectionForeColor = System.Drawing.Color.Red
        Me.col_intr_del.DefaultCellStyle = DataGridViewCellStyle8
        Me.col_intr_del.Frozen = True
        Me.col_intr_del.HeaderText = "削除"
        Me.col_intr_del.Name = "col_intr_del"
        Me.col_intr_del.ReadOnly = True
        Me.col_intr_del.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.col_intr_del.Width = 60
        '
        'col_ref_code
        '
        Me.col_ref_code.DataPropertyName = "INTRODUCER_CUSTOMER_CD"
        DataGridViewCellStyle9.NullValue = Nothing
        Me.col_ref_code.DefaultCellStyle = DataGridViewCellStyle9
        Me.col_ref_code.Frozen = True
        Me.col_ref_code.HeaderText = "顧客コード"
        Me.col_ref_code.Name = "col_ref_code"
        Me.col_ref_code.ReadOnly = True
        '
        'col_intr_name
        '
        Me.col_intr_name.DataPropertyName = "NAME"
        DataGridViewCellStyle10.BackColor = System.Drawing.Color.White
        DataGridViewCellStyle10.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle10.SelectionBackColor = System.Drawing.Color.White
        DataGridViewCellStyle10.SelectionForeColor = System.Drawing.Color.Black
        Me.col_intr_name.DefaultCellStyle = DataGridViewCellStyle10
        Me.col_intr_name.HeaderText = "氏名"
        Me.col_intr_name.Name = "col_intr_name"
        Me.col_intr_name.ReadOnly = True
        Me.col_intr_name.Width = 130
        '
        'col_intr_name_kana
        '
        Me.col_intr_name_kana.DataPropertyName = "NAME_KANA"
        DataGridViewCellStyle11.BackColor = System.Drawing.Color.White
        DataGridViewCellStyle11.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle11.SelectionBackColor = System.Drawing.Color.White
        DataGridViewCellStyle11.SelectionForeColor = System.Drawing.Color.Black
        Me.col_intr_name_kana.DefaultCellStyle = DataGridViewCellStyle11
        Me.col_intr_name_kana.HeaderText = "カナ"
        Me.col_intr_name_kana.Name = "col_intr_name_kana"
        Me.col_intr_name_kana.ReadOnly = True
        Me.col_intr_name_kana.Width = 130
        '
        'col_intr_phone
        '
        Me.col_intr_phone.DataPropertyName = "PHONE"
        DataGridViewCellStyle12.BackColor = System.Drawing.Color.White
        DataGridViewCellStyle12.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle12.SelectionBackColor = System.Drawing.Color.White
        DataGridViewCellStyle12.SelectionForeColor = System.Drawing.Color.Black
        Me.col_intr_phone.DefaultCellStyle = DataGridViewCellStyle12
        Me.col_intr_phone.HeaderText = "電話番号1"
        Me.col_intr_phone.Name = "col_intr_phone"
        Me.col_intr_phone.ReadOnly = True
        '
        'Column14
        '
        Me.Column14.DataPropertyName = "ZIP_CODE"
        DataGridViewCellStyle13.BackColor = System.Drawing.Color.White
        DataGridViewCellStyle13.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle13.SelectionBackColor = System.Drawing.Color.White
        DataGridViewCellStyle13.SelectionForeColor = System.Drawing.Color.Black
        Me.Column14.DefaultCellStyle = DataGridViewCellStyle13
        Me.Column14.HeaderText = "郵便番号"
        Me.Column14.Name = "Column14"
        Me.Column14.ReadOnly = True
        '
        'col_intr_address
        '
        Me.col_intr_address.DataPropertyName = "ADDRESS1"
        DataGridViewCellStyle14.BackColor = System.Drawing.Color.White
        DataGridViewCellStyle14.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle14.SelectionBackColor = System.Drawing.Color.White
        DataGridViewCellStyle14.SelectionForeColor = System.Drawing.Color.Black
        Me.col_intr_address.DefaultCellStyle = DataGridViewCellStyle14
        Me.col_intr_address.HeaderText = "住所"
        Me.col_intr_address.Name = "col_intr_address"
        Me.col_intr_address.ReadOnly = True
        Me.col_intr_address.Width = 320
        '
        'col_introducer_cd
        '
        Me.col_introducer_cd.DataPropertyName = "INTRODUCER_CD"
        Me.col_introducer_cd.HeaderText = "紹介者コード"
        Me.col_introducer_cd.Name = "col_introducer_cd"
        Me.col_introducer_cd.ReadOnly = True
        Me.col_introducer_cd.Visible = False
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(12, 43)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(84, 16)
        Me.Label1.TabIndex = 11
        Me.Label1.Text = "紹介者一覧"
        '
        'btn_introducer_new
        '
        Me.btn_introducer_new.BackColor = System.Drawing.Color.Gainsboro
        Me.btn_introducer_new.Location = New System.Drawing.Point(14, 6)
        Me.btn_introducer_new.Name = "btn_introducer_new"
        Me.btn_introducer_new.Size = New System.Drawing.Size(120, 24)
        Me.btn_introducer_new.TabIndex = 10
        Me.btn_introducer_new.Text = "新規登録する"
        Me.btn_introducer_new.UseVisualStyleBackColor = False
        '
        'page_family
        '
        Me.page_family.BackColor = System.Drawing.Color.FromArgb(CType(CType(130, Byte), Integer), CType(CType(195, Byte), Integer), CType(CType(240, Byte), Integer))
        Me.page_family.Controls.Add(Me.GroupBox3)
        Me.page_family.Controls.Add(Me.GroupBox2)
        Me.page_family.Location = New System.Drawing.Point(4, 21)
        Me.page_family.Name = "page_family"
        Me.page_family.Size = New System.Drawing.Size(929, 237)
        Me.page_family.TabIndex = 0
        Me.page_family.Text = "家族情報"
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.dg_pet)
        Me.GroupBox3.Controls.Add(Me.btn_pet_new)
        Me.GroupBox3.Location = New System.Drawing.Point(14, 121)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(903, 116)
        Me.GroupBox3.TabIndex = 1
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "ペット情報"
        '
        'btn_pet_new
        '
        Me.btn_pet_new.BackColor = System.Drawing.Color.Gainsboro
        Me.btn_pet_new.Location = New System.Drawing.Point(16, 14)
        Me.btn_pet_new.Name = "btn_pet_new"
        Me.btn_pet_new.Size = New System.Drawing.Size(120, 24)
        Me.btn_pet_new.TabIndex = 4
        Me.btn_pet_new.Text = "新規登録する"
        Me.btn_pet_new.UseVisualStyleBackColor = False
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.dg_family)
        Me.GroupBox2.Controls.Add(Me.btn_family_new)
        Me.GroupBox2.Location = New System.Drawing.Point(14, 2)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(903, 117)
        Me.GroupBox2.TabIndex = 0
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "家族情報"
        '
        'dg_family
        '
        Me.dg_family.AllowUserToAddRows = False
        Me.dg_family.AllowUserToDeleteRows = False
        DataGridViewCellStyle15.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle15.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle15.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        DataGridViewCellStyle15.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle15.SelectionBackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle15.SelectionForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle15.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dg_family.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle15
        Me.dg_family.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dg_family.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.col_family_edit, Me.col_family_del, Me.col_family_name, Me.Column5, Me.Column6, Me.Column7, Me.Column8, Me.Column12, Me.Column9, Me.Column10, Me.Column11, Me.col_family_cd})
        Me.dg_family.Location = New System.Drawing.Point(16, 40)
        Me.dg_family.Name = "dg_family"
        Me.dg_family.ReadOnly = True
        Me.dg_family.RowHeadersVisible = False
        Me.dg_family.RowTemplate.Height = 21
        Me.dg_family.Size = New System.Drawing.Size(873, 72)
        Me.dg_family.TabIndex = 5
        '
        'col_family_edit
        '
        DataGridViewCellStyle16.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle16.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle16.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle16.NullValue = "変更する"
        DataGridViewCellStyle16.SelectionBackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle16.SelectionForeColor = System.Drawing.Color.Black
        Me.col_family_edit.DefaultCellStyle = DataGridViewCellStyle16
        Me.col_family_edit.Frozen = True
        Me.col_family_edit.HeaderText = "変更"
        Me.col_family_edit.Name = "col_family_edit"
        Me.col_family_edit.ReadOnly = True
        Me.col_family_edit.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.col_family_edit.Width = 60
        '
        'col_family_del
        '
        DataGridViewCellStyle17.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle17.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle17.ForeColor = System.Drawing.Color.Red
        DataGridViewCellStyle17.NullValue = "削除する"
        DataGridViewCellStyle17.SelectionBackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle17.SelectionForeColor = System.Drawing.Color.Red
        Me.col_family_del.DefaultCellStyle = DataGridViewCellStyle17
        Me.col_family_del.Frozen = True
        Me.col_family_del.HeaderText = "削除"
        Me.col_family_del.Name = "col_family_del"
        Me.col_family_del.ReadOnly = True
        Me.col_family_del.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.col_family_del.Width = 60
        '
        'col_family_name
        '
        Me.col_family_name.DataPropertyName = "NAME"
        DataGridViewCellStyle18.BackColor = System.Drawing.Color.White
        DataGridViewCellStyle18.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle18.SelectionBackColor = System.Drawing.Color.White
        DataGridViewCellStyle18.SelectionForeColor = System.Drawing.Color.Black
        Me.col_family_name.DefaultCellStyle = DataGridViewCellStyle18
        Me.col_family_name.HeaderText = "氏名"
        Me.col_family_name.Name = "col_family_name"
        Me.col_family_name.ReadOnly = True
        '
        'Column5
        '
        Me.Column5.DataPropertyName = "NAME_KANA"
        DataGridViewCellStyle19.BackColor = System.Drawing.Color.White
        DataGridViewCellStyle19.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle19.SelectionBackColor = System.Drawing.Color.White
        DataGridViewCellStyle19.SelectionForeColor = System.Drawing.Color.Black
        Me.Column5.DefaultCellStyle = DataGridViewCellStyle19
        Me.Column5.HeaderText = "カナ"
        Me.Column5.Name = "Column5"
        Me.Column5.ReadOnly = True
        '
        'Column6
        '
        Me.Column6.DataPropertyName = "RELATION"
        DataGridViewCellStyle20.BackColor = System.Drawing.Color.White
        DataGridViewCellStyle20.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle20.SelectionBackColor = System.Drawing.Color.White
        DataGridViewCellStyle20.SelectionForeColor = System.Drawing.Color.Black
        Me.Column6.DefaultCellStyle = DataGridViewCellStyle20
        Me.Column6.HeaderText = "続柄"
        Me.Column6.Name = "Column6"
        Me.Column6.ReadOnly = True
        Me.Column6.Width = 80
        '
        'Column7
        '
        Me.Column7.DataPropertyName = "BIRTHDAY"
        DataGridViewCellStyle21.BackColor = System.Drawing.Color.White
        DataGridViewCellStyle21.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle21.SelectionBackColor = System.Drawing.Color.White
        DataGridViewCellStyle21.SelectionForeColor = System.Drawing.Color.Black
        Me.Column7.DefaultCellStyle = DataGridViewCellStyle21
        Me.Column7.HeaderText = "生年月日"
        Me.Column7.Name = "Column7"
        Me.Column7.ReadOnly = True
        Me.Column7.Width = 80
        '
        'Column8
        '
        Me.Column8.DataPropertyName = "GENERATION"
        DataGridViewCellStyle22.BackColor = System.Drawing.Color.White
        DataGridViewCellStyle22.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle22.SelectionBackColor = System.Drawing.Color.White
        DataGridViewCellStyle22.SelectionForeColor = System.Drawing.Color.Black
        Me.Column8.DefaultCellStyle = DataGridViewCellStyle22
        Me.Column8.HeaderText = "年代"
        Me.Column8.Name = "Column8"
        Me.Column8.ReadOnly = True
        Me.Column8.Width = 80
        '
        'Column12
        '
        Me.Column12.DataPropertyName = "INPUT_DATE"
        DataGridViewCellStyle23.BackColor = System.Drawing.Color.White
        DataGridViewCellStyle23.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle23.SelectionBackColor = System.Drawing.Color.White
        DataGridViewCellStyle23.SelectionForeColor = System.Drawing.Color.Black
        Me.Column12.DefaultCellStyle = DataGridViewCellStyle23
        Me.Column12.HeaderText = "入力時日付"
        Me.Column12.Name = "Column12"
        Me.Column12.ReadOnly = True
        Me.Column12.Width = 80
        '
        'Column9
        '
        Me.Column9.DataPropertyName = "SEX"
        DataGridViewCellStyle24.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle24.BackColor = System.Drawing.Color.White
        DataGridViewCellStyle24.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle24.SelectionBackColor = System.Drawing.Color.White
        DataGridViewCellStyle24.SelectionForeColor = System.Drawing.Color.Black
        Me.Column9.DefaultCellStyle = DataGridViewCellStyle24
        Me.Column9.HeaderText = "性別"
        Me.Column9.Name = "Column9"
        Me.Column9.ReadOnly = True
        Me.Column9.Width = 50
        '
        'Column10
        '
        Me.Column10.DataPropertyName = "LIVING_DIV"
        DataGridViewCellStyle25.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle25.BackColor = System.Drawing.Color.White
        DataGridViewCellStyle25.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle25.SelectionBackColor = System.Drawing.Color.White
        DataGridViewCellStyle25.SelectionForeColor = System.Drawing.Color.Black
        Me.Column10.DefaultCellStyle = DataGridViewCellStyle25
        Me.Column10.HeaderText = "同居"
        Me.Column10.Name = "Column10"
        Me.Column10.ReadOnly = True
        Me.Column10.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.Column10.Width = 50
        '
        'Column11
        '
        Me.Column11.DataPropertyName = "MEMO"
        DataGridViewCellStyle26.BackColor = System.Drawing.Color.White
        DataGridViewCellStyle26.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle26.SelectionBackColor = System.Drawing.Color.White
        DataGridViewCellStyle26.SelectionForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle26.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.Column11.DefaultCellStyle = DataGridViewCellStyle26
        Me.Column11.HeaderText = "メモ"
        Me.Column11.Name = "Column11"
        Me.Column11.ReadOnly = True
        Me.Column11.Width = 130
        '
        'col_family_cd
        '
        Me.col_family_cd.DataPropertyName = "FAMILY_CD"
        Me.col_family_cd.HeaderText = "家族コード"
        Me.col_family_cd.Name = "col_family_cd"
        Me.col_family_cd.ReadOnly = True
        Me.col_family_cd.Visible = False
        '
        'btn_family_new
        '
        Me.btn_family_new.BackColor = System.Drawing.Color.Gainsboro
        Me.btn_family_new.Location = New System.Drawing.Point(16, 14)
        Me.btn_family_new.Name = "btn_family_new"
        Me.btn_family_new.Size = New System.Drawing.Size(120, 24)
        Me.btn_family_new.TabIndex = 0
        Me.btn_family_new.Text = "新規登録する"
        Me.btn_family_new.UseVisualStyleBackColor = False
        '
        'tab_customer
        '
        Me.tab_customer.Controls.Add(Me.page_family)
        Me.tab_customer.Controls.Add(Me.page_house2)
        Me.tab_customer.Controls.Add(Me.page_job)
        Me.tab_customer.Controls.Add(Me.page_history)
        Me.tab_customer.Location = New System.Drawing.Point(24, 423)
        Me.tab_customer.Name = "tab_customer"
        Me.tab_customer.SelectedIndex = 0
        Me.tab_customer.Size = New System.Drawing.Size(937, 262)
        Me.tab_customer.TabIndex = 1
        '
        'page_job
        '
        Me.page_job.BackColor = System.Drawing.Color.FromArgb(CType(CType(130, Byte), Integer), CType(CType(195, Byte), Integer), CType(CType(240, Byte), Integer))
        Me.page_job.Controls.Add(Me.grp_job)
        Me.page_job.Controls.Add(Me.btn_job_cancel)
        Me.page_job.Controls.Add(Me.btn_job_modify)
        Me.page_job.Controls.Add(Me.btn_job_edit)
        Me.page_job.Location = New System.Drawing.Point(4, 21)
        Me.page_job.Name = "page_job"
        Me.page_job.Padding = New System.Windows.Forms.Padding(3)
        Me.page_job.Size = New System.Drawing.Size(929, 237)
        Me.page_job.TabIndex = 8
        Me.page_job.Text = "勤務先"
        '
        'grp_job
        '
        Me.grp_job.Controls.Add(Me.txt_job_mail_bottom)
        Me.grp_job.Controls.Add(Me.cmb_job)
        Me.grp_job.Controls.Add(Me.txt_job_memo)
        Me.grp_job.Controls.Add(Me.Label36)
        Me.grp_job.Controls.Add(Me.Label15)
        Me.grp_job.Controls.Add(Me.Label37)
        Me.grp_job.Controls.Add(Me.Label11)
        Me.grp_job.Controls.Add(Me.Label14)
        Me.grp_job.Controls.Add(Me.Label19)
        Me.grp_job.Controls.Add(Me.Label13)
        Me.grp_job.Controls.Add(Me.txt_corp_name)
        Me.grp_job.Controls.Add(Me.Label61)
        Me.grp_job.Controls.Add(Me.txt_job_mail_top)
        Me.grp_job.Controls.Add(Me.Label40)
        Me.grp_job.Controls.Add(Me.Label16)
        Me.grp_job.Controls.Add(Me.txt_job_address2)
        Me.grp_job.Controls.Add(Me.Label29)
        Me.grp_job.Controls.Add(Me.Label12)
        Me.grp_job.Controls.Add(Me.txt_section)
        Me.grp_job.Controls.Add(Me.txt_job_address)
        Me.grp_job.Controls.Add(Me.txt_job_fax_bottom)
        Me.grp_job.Controls.Add(Me.Label10)
        Me.grp_job.Controls.Add(Me.txt_post)
        Me.grp_job.Controls.Add(Me.txt_job_phone_top)
        Me.grp_job.Controls.Add(Me.txt_job_fax_middle)
        Me.grp_job.Controls.Add(Me.txt_job_zip_bottom)
        Me.grp_job.Controls.Add(Me.Label28)
        Me.grp_job.Controls.Add(Me.txt_job_phone_middle)
        Me.grp_job.Controls.Add(Me.txt_job_zip_top)
        Me.grp_job.Controls.Add(Me.txt_job_fax_top)
        Me.grp_job.Controls.Add(Me.txt_job_phone_bottom)
        Me.grp_job.Controls.Add(Me.Label31)
        Me.grp_job.Controls.Add(Me.btn_job_zip_search)
        Me.grp_job.Controls.Add(Me.txt_job_direct_bottom)
        Me.grp_job.Controls.Add(Me.txt_job_direct_top)
        Me.grp_job.Controls.Add(Me.Label43)
        Me.grp_job.Controls.Add(Me.Label39)
        Me.grp_job.Controls.Add(Me.Label32)
        Me.grp_job.Controls.Add(Me.Label38)
        Me.grp_job.Controls.Add(Me.txt_job_direct_middle)
        Me.grp_job.Controls.Add(Me.Label33)
        Me.grp_job.Location = New System.Drawing.Point(3, 3)
        Me.grp_job.Name = "grp_job"
        Me.grp_job.Size = New System.Drawing.Size(923, 197)
        Me.grp_job.TabIndex = 293
        '
        'txt_job_mail_bottom
        '
        Me.txt_job_mail_bottom.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt_job_mail_bottom.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txt_job_mail_bottom.ImeMode = System.Windows.Forms.ImeMode.Alpha
        Me.txt_job_mail_bottom.LmitType = SybeRio.LimitTextBox.num_LmitType.MAIL
        Me.txt_job_mail_bottom.Location = New System.Drawing.Point(250, 120)
        Me.txt_job_mail_bottom.MaxLength = 50
        Me.txt_job_mail_bottom.Name = "txt_job_mail_bottom"
        Me.txt_job_mail_bottom.Size = New System.Drawing.Size(181, 23)
        Me.txt_job_mail_bottom.TabIndex = 312
        '
        'cmb_job
        '
        Me.cmb_job.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmb_job.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cmb_job.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.cmb_job.Location = New System.Drawing.Point(93, 3)
        Me.cmb_job.Name = "cmb_job"
        Me.cmb_job.Size = New System.Drawing.Size(168, 24)
        Me.cmb_job.TabIndex = 294
        '
        'txt_job_memo
        '
        Me.txt_job_memo.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt_job_memo.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txt_job_memo.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.txt_job_memo.Location = New System.Drawing.Point(93, 143)
        Me.txt_job_memo.MaxLength = 200
        Me.txt_job_memo.Multiline = True
        Me.txt_job_memo.Name = "txt_job_memo"
        Me.txt_job_memo.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txt_job_memo.Size = New System.Drawing.Size(600, 48)
        Me.txt_job_memo.TabIndex = 313
        '
        'Label36
        '
        Me.Label36.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label36.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label36.Location = New System.Drawing.Point(205, 97)
        Me.Label36.Name = "Label36"
        Me.Label36.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label36.Size = New System.Drawing.Size(16, 23)
        Me.Label36.TabIndex = 325
        Me.Label36.Text = "-"
        Me.Label36.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label15
        '
        Me.Label15.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label15.Location = New System.Drawing.Point(11, 143)
        Me.Label15.Name = "Label15"
        Me.Label15.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label15.Size = New System.Drawing.Size(82, 48)
        Me.Label15.TabIndex = 332
        Me.Label15.Text = "メモ" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "(200文字)"
        Me.Label15.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label37
        '
        Me.Label37.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label37.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label37.Location = New System.Drawing.Point(141, 97)
        Me.Label37.Name = "Label37"
        Me.Label37.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label37.Size = New System.Drawing.Size(16, 23)
        Me.Label37.TabIndex = 324
        Me.Label37.Text = "-"
        Me.Label37.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label11
        '
        Me.Label11.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label11.Location = New System.Drawing.Point(11, 28)
        Me.Label11.Name = "Label11"
        Me.Label11.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label11.Size = New System.Drawing.Size(82, 23)
        Me.Label11.TabIndex = 315
        Me.Label11.Text = "会社名"
        Me.Label11.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label14
        '
        Me.Label14.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label14.Location = New System.Drawing.Point(11, 97)
        Me.Label14.Name = "Label14"
        Me.Label14.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label14.Size = New System.Drawing.Size(82, 23)
        Me.Label14.TabIndex = 320
        Me.Label14.Text = "電話番号"
        Me.Label14.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label19
        '
        Me.Label19.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label19.Location = New System.Drawing.Point(228, 120)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(22, 23)
        Me.Label19.TabIndex = 334
        Me.Label19.Text = "@"
        Me.Label19.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label13
        '
        Me.Label13.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label13.Location = New System.Drawing.Point(11, 74)
        Me.Label13.Name = "Label13"
        Me.Label13.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label13.Size = New System.Drawing.Size(82, 23)
        Me.Label13.TabIndex = 319
        Me.Label13.Text = "会社住所"
        Me.Label13.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txt_corp_name
        '
        Me.txt_corp_name.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt_corp_name.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txt_corp_name.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.txt_corp_name.Location = New System.Drawing.Point(93, 28)
        Me.txt_corp_name.MaxLength = 50
        Me.txt_corp_name.Name = "txt_corp_name"
        Me.txt_corp_name.Size = New System.Drawing.Size(259, 23)
        Me.txt_corp_name.TabIndex = 295
        '
        'Label61
        '
        Me.Label61.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label61.Location = New System.Drawing.Point(430, 74)
        Me.Label61.Name = "Label61"
        Me.Label61.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label61.Size = New System.Drawing.Size(82, 23)
        Me.Label61.TabIndex = 331
        Me.Label61.Text = "(ビル名など)"
        Me.Label61.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txt_job_mail_top
        '
        Me.txt_job_mail_top.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt_job_mail_top.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txt_job_mail_top.ImeMode = System.Windows.Forms.ImeMode.Alpha
        Me.txt_job_mail_top.LmitType = SybeRio.LimitTextBox.num_LmitType.MAIL
        Me.txt_job_mail_top.Location = New System.Drawing.Point(93, 120)
        Me.txt_job_mail_top.MaxLength = 50
        Me.txt_job_mail_top.Name = "txt_job_mail_top"
        Me.txt_job_mail_top.Size = New System.Drawing.Size(135, 23)
        Me.txt_job_mail_top.TabIndex = 311
        '
        'Label40
        '
        Me.Label40.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label40.Location = New System.Drawing.Point(268, 97)
        Me.Label40.Name = "Label40"
        Me.Label40.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label40.Size = New System.Drawing.Size(82, 23)
        Me.Label40.TabIndex = 321
        Me.Label40.Text = "（直通）"
        Me.Label40.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label16
        '
        Me.Label16.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label16.Location = New System.Drawing.Point(11, 120)
        Me.Label16.Name = "Label16"
        Me.Label16.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label16.Size = New System.Drawing.Size(82, 23)
        Me.Label16.TabIndex = 333
        Me.Label16.Text = "メールアドレス"
        Me.Label16.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txt_job_address2
        '
        Me.txt_job_address2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt_job_address2.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txt_job_address2.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.txt_job_address2.Location = New System.Drawing.Point(512, 74)
        Me.txt_job_address2.MaxLength = 150
        Me.txt_job_address2.Name = "txt_job_address2"
        Me.txt_job_address2.Size = New System.Drawing.Size(338, 23)
        Me.txt_job_address2.TabIndex = 301
        '
        'Label29
        '
        Me.Label29.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label29.Location = New System.Drawing.Point(351, 28)
        Me.Label29.Name = "Label29"
        Me.Label29.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label29.Size = New System.Drawing.Size(82, 23)
        Me.Label29.TabIndex = 316
        Me.Label29.Text = "部門名"
        Me.Label29.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label12
        '
        Me.Label12.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label12.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label12.Location = New System.Drawing.Point(398, 97)
        Me.Label12.Name = "Label12"
        Me.Label12.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label12.Size = New System.Drawing.Size(16, 23)
        Me.Label12.TabIndex = 326
        Me.Label12.Text = "-"
        Me.Label12.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txt_section
        '
        Me.txt_section.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt_section.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txt_section.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.txt_section.Location = New System.Drawing.Point(433, 28)
        Me.txt_section.MaxLength = 25
        Me.txt_section.Name = "txt_section"
        Me.txt_section.Size = New System.Drawing.Size(260, 23)
        Me.txt_section.TabIndex = 296
        '
        'txt_job_address
        '
        Me.txt_job_address.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt_job_address.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txt_job_address.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.txt_job_address.Location = New System.Drawing.Point(93, 74)
        Me.txt_job_address.MaxLength = 300
        Me.txt_job_address.Name = "txt_job_address"
        Me.txt_job_address.Size = New System.Drawing.Size(338, 23)
        Me.txt_job_address.TabIndex = 300
        '
        'txt_job_fax_bottom
        '
        Me.txt_job_fax_bottom.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt_job_fax_bottom.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txt_job_fax_bottom.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txt_job_fax_bottom.LmitType = SybeRio.LimitTextBox.num_LmitType.NUMERIC
        Me.txt_job_fax_bottom.Location = New System.Drawing.Point(735, 97)
        Me.txt_job_fax_bottom.MaxLength = 4
        Me.txt_job_fax_bottom.Name = "txt_job_fax_bottom"
        Me.txt_job_fax_bottom.Size = New System.Drawing.Size(48, 23)
        Me.txt_job_fax_bottom.TabIndex = 310
        Me.txt_job_fax_bottom.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label10
        '
        Me.Label10.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label10.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label10.Location = New System.Drawing.Point(462, 97)
        Me.Label10.Name = "Label10"
        Me.Label10.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label10.Size = New System.Drawing.Size(16, 23)
        Me.Label10.TabIndex = 327
        Me.Label10.Text = "-"
        Me.Label10.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txt_post
        '
        Me.txt_post.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt_post.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txt_post.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.txt_post.Location = New System.Drawing.Point(774, 28)
        Me.txt_post.MaxLength = 25
        Me.txt_post.Name = "txt_post"
        Me.txt_post.Size = New System.Drawing.Size(128, 23)
        Me.txt_post.TabIndex = 297
        '
        'txt_job_phone_top
        '
        Me.txt_job_phone_top.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt_job_phone_top.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txt_job_phone_top.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txt_job_phone_top.LmitType = SybeRio.LimitTextBox.num_LmitType.NUMERIC
        Me.txt_job_phone_top.Location = New System.Drawing.Point(93, 97)
        Me.txt_job_phone_top.MaxLength = 5
        Me.txt_job_phone_top.Name = "txt_job_phone_top"
        Me.txt_job_phone_top.Size = New System.Drawing.Size(48, 23)
        Me.txt_job_phone_top.TabIndex = 302
        Me.txt_job_phone_top.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txt_job_fax_middle
        '
        Me.txt_job_fax_middle.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt_job_fax_middle.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txt_job_fax_middle.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txt_job_fax_middle.LmitType = SybeRio.LimitTextBox.num_LmitType.NUMERIC
        Me.txt_job_fax_middle.Location = New System.Drawing.Point(671, 97)
        Me.txt_job_fax_middle.MaxLength = 4
        Me.txt_job_fax_middle.Name = "txt_job_fax_middle"
        Me.txt_job_fax_middle.Size = New System.Drawing.Size(48, 23)
        Me.txt_job_fax_middle.TabIndex = 309
        Me.txt_job_fax_middle.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txt_job_zip_bottom
        '
        Me.txt_job_zip_bottom.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt_job_zip_bottom.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txt_job_zip_bottom.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txt_job_zip_bottom.LmitType = SybeRio.LimitTextBox.num_LmitType.NUMERIC
        Me.txt_job_zip_bottom.Location = New System.Drawing.Point(157, 51)
        Me.txt_job_zip_bottom.MaxLength = 4
        Me.txt_job_zip_bottom.Name = "txt_job_zip_bottom"
        Me.txt_job_zip_bottom.Size = New System.Drawing.Size(64, 23)
        Me.txt_job_zip_bottom.TabIndex = 299
        Me.txt_job_zip_bottom.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label28
        '
        Me.Label28.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label28.Location = New System.Drawing.Point(692, 28)
        Me.Label28.Name = "Label28"
        Me.Label28.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label28.Size = New System.Drawing.Size(82, 23)
        Me.Label28.TabIndex = 317
        Me.Label28.Text = "役職"
        Me.Label28.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txt_job_phone_middle
        '
        Me.txt_job_phone_middle.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt_job_phone_middle.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txt_job_phone_middle.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txt_job_phone_middle.LmitType = SybeRio.LimitTextBox.num_LmitType.NUMERIC
        Me.txt_job_phone_middle.Location = New System.Drawing.Point(157, 97)
        Me.txt_job_phone_middle.MaxLength = 4
        Me.txt_job_phone_middle.Name = "txt_job_phone_middle"
        Me.txt_job_phone_middle.Size = New System.Drawing.Size(48, 23)
        Me.txt_job_phone_middle.TabIndex = 303
        Me.txt_job_phone_middle.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txt_job_zip_top
        '
        Me.txt_job_zip_top.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt_job_zip_top.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txt_job_zip_top.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txt_job_zip_top.LmitType = SybeRio.LimitTextBox.num_LmitType.NUMERIC
        Me.txt_job_zip_top.Location = New System.Drawing.Point(93, 51)
        Me.txt_job_zip_top.MaxLength = 3
        Me.txt_job_zip_top.Name = "txt_job_zip_top"
        Me.txt_job_zip_top.Size = New System.Drawing.Size(48, 23)
        Me.txt_job_zip_top.TabIndex = 298
        Me.txt_job_zip_top.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txt_job_fax_top
        '
        Me.txt_job_fax_top.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt_job_fax_top.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txt_job_fax_top.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txt_job_fax_top.LmitType = SybeRio.LimitTextBox.num_LmitType.NUMERIC
        Me.txt_job_fax_top.Location = New System.Drawing.Point(607, 97)
        Me.txt_job_fax_top.MaxLength = 5
        Me.txt_job_fax_top.Name = "txt_job_fax_top"
        Me.txt_job_fax_top.Size = New System.Drawing.Size(48, 23)
        Me.txt_job_fax_top.TabIndex = 308
        Me.txt_job_fax_top.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txt_job_phone_bottom
        '
        Me.txt_job_phone_bottom.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt_job_phone_bottom.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txt_job_phone_bottom.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txt_job_phone_bottom.LmitType = SybeRio.LimitTextBox.num_LmitType.NUMERIC
        Me.txt_job_phone_bottom.Location = New System.Drawing.Point(221, 97)
        Me.txt_job_phone_bottom.MaxLength = 4
        Me.txt_job_phone_bottom.Name = "txt_job_phone_bottom"
        Me.txt_job_phone_bottom.Size = New System.Drawing.Size(48, 23)
        Me.txt_job_phone_bottom.TabIndex = 304
        Me.txt_job_phone_bottom.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label31
        '
        Me.Label31.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label31.Location = New System.Drawing.Point(11, 5)
        Me.Label31.Name = "Label31"
        Me.Label31.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label31.Size = New System.Drawing.Size(82, 23)
        Me.Label31.TabIndex = 314
        Me.Label31.Text = "職業種別"
        Me.Label31.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'btn_job_zip_search
        '
        Me.btn_job_zip_search.BackColor = System.Drawing.Color.Gainsboro
        Me.btn_job_zip_search.Location = New System.Drawing.Point(221, 51)
        Me.btn_job_zip_search.Name = "btn_job_zip_search"
        Me.btn_job_zip_search.Size = New System.Drawing.Size(111, 23)
        Me.btn_job_zip_search.TabIndex = 330
        Me.btn_job_zip_search.TabStop = False
        Me.btn_job_zip_search.Text = "郵便番号から入力"
        Me.btn_job_zip_search.UseVisualStyleBackColor = False
        '
        'txt_job_direct_bottom
        '
        Me.txt_job_direct_bottom.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt_job_direct_bottom.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txt_job_direct_bottom.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txt_job_direct_bottom.LmitType = SybeRio.LimitTextBox.num_LmitType.NUMERIC
        Me.txt_job_direct_bottom.Location = New System.Drawing.Point(478, 97)
        Me.txt_job_direct_bottom.MaxLength = 4
        Me.txt_job_direct_bottom.Name = "txt_job_direct_bottom"
        Me.txt_job_direct_bottom.Size = New System.Drawing.Size(48, 23)
        Me.txt_job_direct_bottom.TabIndex = 307
        Me.txt_job_direct_bottom.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txt_job_direct_top
        '
        Me.txt_job_direct_top.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt_job_direct_top.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txt_job_direct_top.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txt_job_direct_top.LmitType = SybeRio.LimitTextBox.num_LmitType.NUMERIC
        Me.txt_job_direct_top.Location = New System.Drawing.Point(350, 97)
        Me.txt_job_direct_top.MaxLength = 5
        Me.txt_job_direct_top.Name = "txt_job_direct_top"
        Me.txt_job_direct_top.Size = New System.Drawing.Size(48, 23)
        Me.txt_job_direct_top.TabIndex = 305
        Me.txt_job_direct_top.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label43
        '
        Me.Label43.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label43.Location = New System.Drawing.Point(11, 51)
        Me.Label43.Name = "Label43"
        Me.Label43.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label43.Size = New System.Drawing.Size(82, 23)
        Me.Label43.TabIndex = 318
        Me.Label43.Text = "郵便番号"
        Me.Label43.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label39
        '
        Me.Label39.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label39.Location = New System.Drawing.Point(525, 97)
        Me.Label39.Name = "Label39"
        Me.Label39.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label39.Size = New System.Drawing.Size(82, 23)
        Me.Label39.TabIndex = 322
        Me.Label39.Text = "FAX"
        Me.Label39.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label32
        '
        Me.Label32.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label32.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label32.Location = New System.Drawing.Point(719, 97)
        Me.Label32.Name = "Label32"
        Me.Label32.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label32.Size = New System.Drawing.Size(16, 23)
        Me.Label32.TabIndex = 329
        Me.Label32.Text = "-"
        Me.Label32.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label38
        '
        Me.Label38.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label38.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label38.Location = New System.Drawing.Point(141, 51)
        Me.Label38.Name = "Label38"
        Me.Label38.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label38.Size = New System.Drawing.Size(16, 23)
        Me.Label38.TabIndex = 323
        Me.Label38.Text = "-"
        Me.Label38.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txt_job_direct_middle
        '
        Me.txt_job_direct_middle.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt_job_direct_middle.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txt_job_direct_middle.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txt_job_direct_middle.LmitType = SybeRio.LimitTextBox.num_LmitType.NUMERIC
        Me.txt_job_direct_middle.Location = New System.Drawing.Point(414, 97)
        Me.txt_job_direct_middle.MaxLength = 4
        Me.txt_job_direct_middle.Name = "txt_job_direct_middle"
        Me.txt_job_direct_middle.Size = New System.Drawing.Size(48, 23)
        Me.txt_job_direct_middle.TabIndex = 306
        Me.txt_job_direct_middle.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label33
        '
        Me.Label33.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label33.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label33.Location = New System.Drawing.Point(655, 97)
        Me.Label33.Name = "Label33"
        Me.Label33.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label33.Size = New System.Drawing.Size(16, 23)
        Me.Label33.TabIndex = 328
        Me.Label33.Text = "-"
        Me.Label33.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'btn_job_cancel
        '
        Me.btn_job_cancel.BackColor = System.Drawing.Color.Gainsboro
        Me.btn_job_cancel.Location = New System.Drawing.Point(533, 206)
        Me.btn_job_cancel.Name = "btn_job_cancel"
        Me.btn_job_cancel.Size = New System.Drawing.Size(75, 23)
        Me.btn_job_cancel.TabIndex = 292
        Me.btn_job_cancel.Text = "キャンセル"
        Me.btn_job_cancel.UseVisualStyleBackColor = False
        '
        'btn_job_modify
        '
        Me.btn_job_modify.BackColor = System.Drawing.Color.Gainsboro
        Me.btn_job_modify.Location = New System.Drawing.Point(421, 206)
        Me.btn_job_modify.Name = "btn_job_modify"
        Me.btn_job_modify.Size = New System.Drawing.Size(75, 23)
        Me.btn_job_modify.TabIndex = 290
        Me.btn_job_modify.Text = "適用する"
        Me.btn_job_modify.UseVisualStyleBackColor = False
        '
        'btn_job_edit
        '
        Me.btn_job_edit.BackColor = System.Drawing.Color.Gainsboro
        Me.btn_job_edit.Location = New System.Drawing.Point(317, 206)
        Me.btn_job_edit.Name = "btn_job_edit"
        Me.btn_job_edit.Size = New System.Drawing.Size(75, 23)
        Me.btn_job_edit.TabIndex = 291
        Me.btn_job_edit.Text = "修正する"
        Me.btn_job_edit.UseVisualStyleBackColor = False
        '
        'page_history
        '
        Me.page_history.BackColor = System.Drawing.Color.FromArgb(CType(CType(130, Byte), Integer), CType(CType(195, Byte), Integer), CType(CType(240, Byte), Integer))
        Me.page_history.Controls.Add(Me.btn_his_search)
        Me.page_history.Controls.Add(Me.dg_history)
        Me.page_history.Controls.Add(Me.cmb_sales_kind)
        Me.page_history.Controls.Add(Me.Label34)
        Me.page_history.Controls.Add(Me.btn_history_new)
        Me.page_history.Location = New System.Drawing.Point(4, 21)
        Me.page_history.Name = "page_history"
        Me.page_history.Padding = New System.Windows.Forms.Padding(3)
        Me.page_history.Size = New System.Drawing.Size(929, 237)
        Me.page_history.TabIndex = 7
        Me.page_history.Text = "履歴情報"
        '
        'btn_his_search
        '
        Me.btn_his_search.BackColor = System.Drawing.Color.Gainsboro
        Me.btn_his_search.Location = New System.Drawing.Point(231, 39)
        Me.btn_his_search.Name = "btn_his_search"
        Me.btn_his_search.Size = New System.Drawing.Size(75, 23)
        Me.btn_his_search.TabIndex = 244
        Me.btn_his_search.Text = "検索する"
        Me.btn_his_search.UseVisualStyleBackColor = False
        '
        'dg_history
        '
        Me.dg_history.AllowUserToAddRows = False
        Me.dg_history.AllowUserToDeleteRows = False
        DataGridViewCellStyle27.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle27.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle27.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        DataGridViewCellStyle27.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle27.SelectionBackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle27.SelectionForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle27.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dg_history.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle27
        Me.dg_history.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dg_history.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.col_history_edit, Me.col_history_del, Me.Column1, Me.Column2, Me.col_history_subject, Me.col_history_memo, Me.col_history_cd})
        Me.dg_history.Location = New System.Drawing.Point(14, 65)
        Me.dg_history.Name = "dg_history"
        Me.dg_history.ReadOnly = True
        Me.dg_history.RowHeadersVisible = False
        Me.dg_history.RowTemplate.Height = 21
        Me.dg_history.Size = New System.Drawing.Size(903, 170)
        Me.dg_history.TabIndex = 23
        '
        'col_history_edit
        '
        DataGridViewCellStyle28.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle28.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle28.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle28.NullValue = "変更する"
        DataGridViewCellStyle28.SelectionBackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle28.SelectionForeColor = System.Drawing.Color.Black
        Me.col_history_edit.DefaultCellStyle = DataGridViewCellStyle28
        Me.col_history_edit.Frozen = True
        Me.col_history_edit.HeaderText = "変更"
        Me.col_history_edit.Name = "col_history_edit"
        Me.col_history_edit.ReadOnly = True
        Me.col_history_edit.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.col_history_edit.Width = 60
        '
        'col_history_del
        '
        DataGridViewCellStyle29.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle29.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle29.ForeColor = System.Drawing.Color.Red
        DataGridViewCellStyle29.NullValue = "削除する"
        DataGridViewCellStyle29.SelectionBackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle29.SelectionForeColor = System.Drawing.Color.Red
        Me.col_history_del.DefaultCellStyle = DataGridViewCellStyle29
        Me.col_history_del.Frozen = True
        Me.col_history_del.HeaderText = "削除"
        Me.col_history_del.Name = "col_history_del"
        Me.col_history_del.ReadOnly = True
        Me.col_history_del.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.col_history_del.Width = 60
        '
        'Column1
        '
        Me.Column1.DataPropertyName = "BUSINESS_DATE"
        DataGridViewCellStyle30.BackColor = System.Drawing.Color.White
        DataGridViewCellStyle30.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle30.SelectionBackColor = System.Drawing.Color.White
        DataGridViewCellStyle30.SelectionForeColor = System.Drawing.Color.Black
        Me.Column1.DefaultCellStyle = DataGridViewCellStyle30
        Me.Column1.HeaderText = "営業年月日"
        Me.Column1.Name = "Column1"
        Me.Column1.ReadOnly = True
        '
        'Column2
        '
        Me.Column2.DataPropertyName = "BUSINESS_KIND"
        DataGridViewCellStyle31.BackColor = System.Drawing.Color.White
        DataGridViewCellStyle31.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle31.SelectionBackColor = System.Drawing.Color.White
        DataGridViewCellStyle31.SelectionForeColor = System.Drawing.Color.Black
        Me.Column2.DefaultCellStyle = DataGridViewCellStyle31
        Me.Column2.HeaderText = "販促種類"
        Me.Column2.Name = "Column2"
        Me.Column2.ReadOnly = True
        Me.Column2.Width = 170
        '
        'col_history_subject
        '
        Me.col_history_subject.DataPropertyName = "SUBJECT"
        DataGridViewCellStyle32.BackColor = System.Drawing.Color.White
        DataGridViewCellStyle32.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle32.SelectionBackColor = System.Drawing.Color.White
        DataGridViewCellStyle32.SelectionForeColor = System.Drawing.Color.Black
        Me.col_history_subject.DefaultCellStyle = DataGridViewCellStyle32
        Me.col_history_subject.HeaderText = "件名"
        Me.col_history_subject.Name = "col_history_subject"
        Me.col_history_subject.ReadOnly = True
        Me.col_history_subject.Width = 210
        '
        'col_history_memo
        '
        Me.col_history_memo.DataPropertyName = "MEMO"
        DataGridViewCellStyle33.BackColor = System.Drawing.Color.White
        DataGridViewCellStyle33.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle33.SelectionBackColor = System.Drawing.Color.White
        DataGridViewCellStyle33.SelectionForeColor = System.Drawing.Color.Black
        Me.col_history_memo.DefaultCellStyle = DataGridViewCellStyle33
        Me.col_history_memo.HeaderText = "メモ"
        Me.col_history_memo.Name = "col_history_memo"
        Me.col_history_memo.ReadOnly = True
        Me.col_history_memo.Width = 300
        '
        'col_history_cd
        '
        Me.col_history_cd.DataPropertyName = "HISTORY_CD"
        Me.col_history_cd.HeaderText = "履歴コード"
        Me.col_history_cd.Name = "col_history_cd"
        Me.col_history_cd.ReadOnly = True
        Me.col_history_cd.Visible = False
        '
        'cmb_sales_kind
        '
        Me.cmb_sales_kind.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmb_sales_kind.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cmb_sales_kind.Location = New System.Drawing.Point(76, 38)
        Me.cmb_sales_kind.Name = "cmb_sales_kind"
        Me.cmb_sales_kind.Size = New System.Drawing.Size(152, 24)
        Me.cmb_sales_kind.TabIndex = 20
        '
        'Label34
        '
        Me.Label34.Location = New System.Drawing.Point(12, 38)
        Me.Label34.Name = "Label34"
        Me.Label34.Size = New System.Drawing.Size(64, 24)
        Me.Label34.TabIndex = 19
        Me.Label34.Text = "販促種類"
        Me.Label34.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'btn_history_new
        '
        Me.btn_history_new.BackColor = System.Drawing.Color.Gainsboro
        Me.btn_history_new.Location = New System.Drawing.Point(14, 6)
        Me.btn_history_new.Name = "btn_history_new"
        Me.btn_history_new.Size = New System.Drawing.Size(120, 24)
        Me.btn_history_new.TabIndex = 18
        Me.btn_history_new.Text = "新規登録する"
        Me.btn_history_new.UseVisualStyleBackColor = False
        '
        'pic_rogo
        '
        Me.pic_rogo.BackgroundImage = My.Resources.Resources.head_rogo_a
        Me.pic_rogo.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.pic_rogo.Location = New System.Drawing.Point(730, 0)
        Me.pic_rogo.Name = "pic_rogo"
        Me.pic_rogo.Size = New System.Drawing.Size(241, 44)
        Me.pic_rogo.TabIndex = 105
        Me.pic_rogo.TabStop = False
        '
        'SaveFDlg
        '
        Me.SaveFDlg.Filter = "Excel 97-2003ブック(*.xls)|*.xls"
        '
        'btn_house_map
        '
        Me.btn_house_map.BackColor = System.Drawing.Color.Gainsboro
        Me.btn_house_map.Location = New System.Drawing.Point(523, 23)
        Me.btn_house_map.Name = "btn_house_map"
        Me.btn_house_map.Size = New System.Drawing.Size(152, 21)
        Me.btn_house_map.TabIndex = 248
        Me.btn_house_map.Text = "物件住所地図を表示する"
        Me.btn_house_map.UseVisualStyleBackColor = False
        '
        'frm_customer_info
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 12)
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(200, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(983, 701)
        Me.ControlBox = False
        Me.Controls.Add(Me.btn_house_map)
        Me.Controls.Add(Me.pic_rogo)
        Me.Controls.Add(Me.btn_back)
        Me.Controls.Add(Me.btn_map)
        Me.Controls.Add(Me.btn_print)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.Button5)
        Me.Controls.Add(Me.tab_customer)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frm_customer_info"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        CType(Me.dg_pet, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox1.ResumeLayout(False)
        Me.grp_customer.ResumeLayout(False)
        Me.grp_customer.PerformLayout()
        Me.grp_house.ResumeLayout(False)
        Me.grp_house_2.ResumeLayout(False)
        Me.grp_house_2.PerformLayout()
        Me.page_house2.ResumeLayout(False)
        CType(Me.dg_intro, System.ComponentModel.ISupportInitialize).EndInit()
        Me.page_family.ResumeLayout(False)
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox2.ResumeLayout(False)
        CType(Me.dg_family, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tab_customer.ResumeLayout(False)
        Me.page_job.ResumeLayout(False)
        Me.grp_job.ResumeLayout(False)
        Me.grp_job.PerformLayout()
        Me.page_history.ResumeLayout(False)
        CType(Me.dg_history, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pic_rogo, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
End Class
