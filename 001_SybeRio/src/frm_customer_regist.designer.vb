<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frm_customer_regist
    Inherits System.Windows.Forms.Form

    'Form は dispose をオーバーライドしてコンポーネントの一覧をクリーンアップします。
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Windows フォーム デザイナで必要です。
    Private components As System.ComponentModel.IContainer

    '注意: 以下のプロシージャは Windows フォーム デザイナで必要です。
    'Windows フォーム デザイナを使用して変更できます。  
    'コード エディタを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.btn_confirm = New System.Windows.Forms.Button()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.grp_customer = New System.Windows.Forms.GroupBox()
        Me.cmb_salesman = New System.Windows.Forms.ComboBox()
        Me.Label47 = New System.Windows.Forms.Label()
        Me.cmb_attribute = New System.Windows.Forms.ComboBox()
        Me.cmb_cus_rank = New System.Windows.Forms.ComboBox()
        Me.lbl_attribute = New System.Windows.Forms.Label()
        Me.lbl_rank = New System.Windows.Forms.Label()
        Me.txt_name_kana = New LimitTextBox()
        Me.txt_mail_bottom = New LimitTextBox()
        Me.txt_mail_top = New LimitTextBox()
        Me.txt_fax_bottom = New LimitTextBox()
        Me.txt_fax_middle = New LimitTextBox()
        Me.txt_fax_top = New LimitTextBox()
        Me.txt_mobile_bottom = New LimitTextBox()
        Me.txt_mobile_middle = New LimitTextBox()
        Me.txt_mobile_top = New LimitTextBox()
        Me.txt_phone_bottom = New LimitTextBox()
        Me.txt_phone_middle = New LimitTextBox()
        Me.txt_phone_top = New LimitTextBox()
        Me.txt_zip_bottom = New LimitTextBox()
        Me.txt_zip_top = New LimitTextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.cmb_day = New System.Windows.Forms.ComboBox()
        Me.cmb_month = New System.Windows.Forms.ComboBox()
        Me.cmb_year = New System.Windows.Forms.ComboBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.cmb_sex = New System.Windows.Forms.ComboBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.btn_customer_zip_search = New System.Windows.Forms.Button()
        Me.txt_memo = New System.Windows.Forms.TextBox()
        Me.Label44 = New System.Windows.Forms.Label()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.cmb_kind = New System.Windows.Forms.ComboBox()
        Me.txt_address2 = New System.Windows.Forms.TextBox()
        Me.txt_address = New System.Windows.Forms.TextBox()
        Me.txt_name = New System.Windows.Forms.TextBox()
        Me.txt_recognition = New System.Windows.Forms.TextBox()
        Me.txt_customer_cd = New System.Windows.Forms.TextBox()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.Label25 = New System.Windows.Forms.Label()
        Me.Label26 = New System.Windows.Forms.Label()
        Me.Label27 = New System.Windows.Forms.Label()
        Me.Label28 = New System.Windows.Forms.Label()
        Me.grp_job = New System.Windows.Forms.GroupBox()
        Me.txt_job_mail_bottom = New LimitTextBox()
        Me.txt_job_fax_bottom = New LimitTextBox()
        Me.txt_job_mail_top = New LimitTextBox()
        Me.txt_job_fax_middle = New LimitTextBox()
        Me.Label46 = New System.Windows.Forms.Label()
        Me.txt_job_fax_top = New LimitTextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.txt_job_direct_bottom = New LimitTextBox()
        Me.txt_job_direct_middle = New LimitTextBox()
        Me.txt_job_direct_top = New LimitTextBox()
        Me.txt_job_phone_bottom = New LimitTextBox()
        Me.txt_job_phone_middle = New LimitTextBox()
        Me.txt_job_phone_top = New LimitTextBox()
        Me.txt_job_zip_bottom = New LimitTextBox()
        Me.txt_job_zip_top = New LimitTextBox()
        Me.txt_job_memo = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.txt_job_address2 = New System.Windows.Forms.TextBox()
        Me.Label61 = New System.Windows.Forms.Label()
        Me.btn_job_zip_search = New System.Windows.Forms.Button()
        Me.cmb_job = New System.Windows.Forms.ComboBox()
        Me.Label32 = New System.Windows.Forms.Label()
        Me.txt_post = New System.Windows.Forms.TextBox()
        Me.txt_section = New System.Windows.Forms.TextBox()
        Me.Label33 = New System.Windows.Forms.Label()
        Me.txt_corp_name = New System.Windows.Forms.TextBox()
        Me.Label29 = New System.Windows.Forms.Label()
        Me.Label39 = New System.Windows.Forms.Label()
        Me.Label34 = New System.Windows.Forms.Label()
        Me.Label30 = New System.Windows.Forms.Label()
        Me.Label31 = New System.Windows.Forms.Label()
        Me.Label35 = New System.Windows.Forms.Label()
        Me.Label36 = New System.Windows.Forms.Label()
        Me.txt_job_address = New System.Windows.Forms.TextBox()
        Me.Label37 = New System.Windows.Forms.Label()
        Me.Label40 = New System.Windows.Forms.Label()
        Me.Label43 = New System.Windows.Forms.Label()
        Me.Label38 = New System.Windows.Forms.Label()
        Me.Label42 = New System.Windows.Forms.Label()
        Me.Label41 = New System.Windows.Forms.Label()
        Me.Label45 = New System.Windows.Forms.Label()
        Me.btn_Customer_menu = New System.Windows.Forms.Button()
        Me.pic_rogo = New System.Windows.Forms.PictureBox()
        Me.cmb_attribute1 = New System.Windows.Forms.ComboBox()
        Me.lbl_attribute1 = New System.Windows.Forms.Label()
        Me.cmb_attribute2 = New System.Windows.Forms.ComboBox()
        Me.lbl_attribute2 = New System.Windows.Forms.Label()
        Me.GroupBox3.SuspendLayout()
        Me.grp_customer.SuspendLayout()
        Me.grp_job.SuspendLayout()
        CType(Me.pic_rogo, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'btn_confirm
        '
        Me.btn_confirm.BackColor = System.Drawing.Color.Gainsboro
        Me.btn_confirm.Location = New System.Drawing.Point(428, 636)
        Me.btn_confirm.Name = "btn_confirm"
        Me.btn_confirm.Size = New System.Drawing.Size(128, 48)
        Me.btn_confirm.TabIndex = 22
        Me.btn_confirm.Text = "登録確認へ"
        Me.btn_confirm.UseVisualStyleBackColor = False
        '
        'GroupBox3
        '
        Me.GroupBox3.BackColor = System.Drawing.Color.White
        Me.GroupBox3.Controls.Add(Me.grp_customer)
        Me.GroupBox3.Controls.Add(Me.grp_job)
        Me.GroupBox3.ForeColor = System.Drawing.Color.Black
        Me.GroupBox3.Location = New System.Drawing.Point(75, 58)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(855, 572)
        Me.GroupBox3.TabIndex = 127
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "顧客情報"
        '
        'grp_customer
        '
        Me.grp_customer.BackColor = System.Drawing.Color.FromArgb(CType(CType(130, Byte), Integer), CType(CType(195, Byte), Integer), CType(CType(240, Byte), Integer))
        Me.grp_customer.Controls.Add(Me.cmb_attribute2)
        Me.grp_customer.Controls.Add(Me.cmb_salesman)
        Me.grp_customer.Controls.Add(Me.Label47)
        Me.grp_customer.Controls.Add(Me.lbl_attribute2)
        Me.grp_customer.Controls.Add(Me.cmb_attribute)
        Me.grp_customer.Controls.Add(Me.cmb_cus_rank)
        Me.grp_customer.Controls.Add(Me.cmb_attribute1)
        Me.grp_customer.Controls.Add(Me.lbl_attribute)
        Me.grp_customer.Controls.Add(Me.lbl_rank)
        Me.grp_customer.Controls.Add(Me.lbl_attribute1)
        Me.grp_customer.Controls.Add(Me.txt_name_kana)
        Me.grp_customer.Controls.Add(Me.txt_mail_bottom)
        Me.grp_customer.Controls.Add(Me.txt_mail_top)
        Me.grp_customer.Controls.Add(Me.txt_fax_bottom)
        Me.grp_customer.Controls.Add(Me.txt_fax_middle)
        Me.grp_customer.Controls.Add(Me.txt_fax_top)
        Me.grp_customer.Controls.Add(Me.txt_mobile_bottom)
        Me.grp_customer.Controls.Add(Me.txt_mobile_middle)
        Me.grp_customer.Controls.Add(Me.txt_mobile_top)
        Me.grp_customer.Controls.Add(Me.txt_phone_bottom)
        Me.grp_customer.Controls.Add(Me.txt_phone_middle)
        Me.grp_customer.Controls.Add(Me.txt_phone_top)
        Me.grp_customer.Controls.Add(Me.txt_zip_bottom)
        Me.grp_customer.Controls.Add(Me.txt_zip_top)
        Me.grp_customer.Controls.Add(Me.Label3)
        Me.grp_customer.Controls.Add(Me.Label13)
        Me.grp_customer.Controls.Add(Me.Label12)
        Me.grp_customer.Controls.Add(Me.Label11)
        Me.grp_customer.Controls.Add(Me.Label10)
        Me.grp_customer.Controls.Add(Me.cmb_day)
        Me.grp_customer.Controls.Add(Me.cmb_month)
        Me.grp_customer.Controls.Add(Me.cmb_year)
        Me.grp_customer.Controls.Add(Me.Label9)
        Me.grp_customer.Controls.Add(Me.Label8)
        Me.grp_customer.Controls.Add(Me.Label7)
        Me.grp_customer.Controls.Add(Me.Label6)
        Me.grp_customer.Controls.Add(Me.cmb_sex)
        Me.grp_customer.Controls.Add(Me.Label4)
        Me.grp_customer.Controls.Add(Me.Label5)
        Me.grp_customer.Controls.Add(Me.Label14)
        Me.grp_customer.Controls.Add(Me.Label15)
        Me.grp_customer.Controls.Add(Me.btn_customer_zip_search)
        Me.grp_customer.Controls.Add(Me.txt_memo)
        Me.grp_customer.Controls.Add(Me.Label44)
        Me.grp_customer.Controls.Add(Me.Label16)
        Me.grp_customer.Controls.Add(Me.Label17)
        Me.grp_customer.Controls.Add(Me.Label18)
        Me.grp_customer.Controls.Add(Me.cmb_kind)
        Me.grp_customer.Controls.Add(Me.txt_address2)
        Me.grp_customer.Controls.Add(Me.txt_address)
        Me.grp_customer.Controls.Add(Me.txt_name)
        Me.grp_customer.Controls.Add(Me.txt_recognition)
        Me.grp_customer.Controls.Add(Me.txt_customer_cd)
        Me.grp_customer.Controls.Add(Me.Label19)
        Me.grp_customer.Controls.Add(Me.Label20)
        Me.grp_customer.Controls.Add(Me.Label21)
        Me.grp_customer.Controls.Add(Me.Label22)
        Me.grp_customer.Controls.Add(Me.Label23)
        Me.grp_customer.Controls.Add(Me.Label24)
        Me.grp_customer.Controls.Add(Me.Label25)
        Me.grp_customer.Controls.Add(Me.Label26)
        Me.grp_customer.Controls.Add(Me.Label27)
        Me.grp_customer.Controls.Add(Me.Label28)
        Me.grp_customer.Location = New System.Drawing.Point(10, 13)
        Me.grp_customer.Name = "grp_customer"
        Me.grp_customer.Size = New System.Drawing.Size(832, 296)
        Me.grp_customer.TabIndex = 1
        Me.grp_customer.TabStop = False
        Me.grp_customer.Text = "顧客基本情報"
        '
        'cmb_salesman
        '
        Me.cmb_salesman.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmb_salesman.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cmb_salesman.Items.AddRange(New Object() {"担当者1", "担当者2", "担当者3", "担当者4", "担当者5", "担当者6", "担当者7", "担当者8", "担当者9", "担当者10", "担当者11", "担当者12"})
        Me.cmb_salesman.Location = New System.Drawing.Point(430, 175)
        Me.cmb_salesman.Name = "cmb_salesman"
        Me.cmb_salesman.Size = New System.Drawing.Size(229, 24)
        Me.cmb_salesman.TabIndex = 248
        '
        'Label47
        '
        Me.Label47.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label47.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label47.ForeColor = System.Drawing.Color.Black
        Me.Label47.Location = New System.Drawing.Point(332, 176)
        Me.Label47.Name = "Label47"
        Me.Label47.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label47.Size = New System.Drawing.Size(98, 23)
        Me.Label47.TabIndex = 249
        Me.Label47.Text = "担当者"
        Me.Label47.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'cmb_attribute
        '
        Me.cmb_attribute.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmb_attribute.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cmb_attribute.Items.AddRange(New Object() {"", "○"})
        Me.cmb_attribute.Location = New System.Drawing.Point(733, 199)
        Me.cmb_attribute.Name = "cmb_attribute"
        Me.cmb_attribute.Size = New System.Drawing.Size(55, 24)
        Me.cmb_attribute.TabIndex = 247
        '
        'cmb_cus_rank
        '
        Me.cmb_cus_rank.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmb_cus_rank.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cmb_cus_rank.Items.AddRange(New Object() {""})
        Me.cmb_cus_rank.Location = New System.Drawing.Point(115, 199)
        Me.cmb_cus_rank.Name = "cmb_cus_rank"
        Me.cmb_cus_rank.Size = New System.Drawing.Size(154, 24)
        Me.cmb_cus_rank.TabIndex = 246
        '
        'lbl_attribute
        '
        Me.lbl_attribute.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_attribute.Location = New System.Drawing.Point(615, 200)
        Me.lbl_attribute.Name = "lbl_attribute"
        Me.lbl_attribute.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbl_attribute.Size = New System.Drawing.Size(118, 23)
        Me.lbl_attribute.TabIndex = 245
        Me.lbl_attribute.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_rank
        '
        Me.lbl_rank.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_rank.Location = New System.Drawing.Point(19, 199)
        Me.lbl_rank.Name = "lbl_rank"
        Me.lbl_rank.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbl_rank.Size = New System.Drawing.Size(96, 23)
        Me.lbl_rank.TabIndex = 244
        Me.lbl_rank.Text = "ランク"
        Me.lbl_rank.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txt_name_kana
        '
        Me.txt_name_kana.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt_name_kana.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txt_name_kana.ImeMode = System.Windows.Forms.ImeMode.Katakana
        Me.txt_name_kana.LmitType = LimitTextBox.num_LmitType.ZENKAKU_KANA
        Me.txt_name_kana.Location = New System.Drawing.Point(459, 38)
        Me.txt_name_kana.MaxLength = 40
        Me.txt_name_kana.Name = "txt_name_kana"
        Me.txt_name_kana.Size = New System.Drawing.Size(354, 23)
        Me.txt_name_kana.TabIndex = 4
        '
        'txt_mail_bottom
        '
        Me.txt_mail_bottom.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt_mail_bottom.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txt_mail_bottom.ImeMode = System.Windows.Forms.ImeMode.Alpha
        Me.txt_mail_bottom.LmitType = LimitTextBox.num_LmitType.MAIL
        Me.txt_mail_bottom.Location = New System.Drawing.Point(285, 153)
        Me.txt_mail_bottom.MaxLength = 50
        Me.txt_mail_bottom.Name = "txt_mail_bottom"
        Me.txt_mail_bottom.Size = New System.Drawing.Size(157, 23)
        Me.txt_mail_bottom.TabIndex = 19
        '
        'txt_mail_top
        '
        Me.txt_mail_top.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt_mail_top.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txt_mail_top.ImeMode = System.Windows.Forms.ImeMode.Alpha
        Me.txt_mail_top.LmitType = LimitTextBox.num_LmitType.MAIL
        Me.txt_mail_top.Location = New System.Drawing.Point(115, 153)
        Me.txt_mail_top.MaxLength = 50
        Me.txt_mail_top.Name = "txt_mail_top"
        Me.txt_mail_top.Size = New System.Drawing.Size(148, 23)
        Me.txt_mail_top.TabIndex = 18
        '
        'txt_fax_bottom
        '
        Me.txt_fax_bottom.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt_fax_bottom.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txt_fax_bottom.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txt_fax_bottom.LmitType = LimitTextBox.num_LmitType.NUMERIC
        Me.txt_fax_bottom.Location = New System.Drawing.Point(765, 130)
        Me.txt_fax_bottom.MaxLength = 4
        Me.txt_fax_bottom.Name = "txt_fax_bottom"
        Me.txt_fax_bottom.Size = New System.Drawing.Size(48, 23)
        Me.txt_fax_bottom.TabIndex = 17
        Me.txt_fax_bottom.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txt_fax_middle
        '
        Me.txt_fax_middle.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt_fax_middle.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txt_fax_middle.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txt_fax_middle.LmitType = LimitTextBox.num_LmitType.NUMERIC
        Me.txt_fax_middle.Location = New System.Drawing.Point(701, 130)
        Me.txt_fax_middle.MaxLength = 4
        Me.txt_fax_middle.Name = "txt_fax_middle"
        Me.txt_fax_middle.Size = New System.Drawing.Size(48, 23)
        Me.txt_fax_middle.TabIndex = 16
        Me.txt_fax_middle.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txt_fax_top
        '
        Me.txt_fax_top.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt_fax_top.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txt_fax_top.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txt_fax_top.LmitType = LimitTextBox.num_LmitType.NUMERIC
        Me.txt_fax_top.Location = New System.Drawing.Point(637, 130)
        Me.txt_fax_top.MaxLength = 5
        Me.txt_fax_top.Name = "txt_fax_top"
        Me.txt_fax_top.Size = New System.Drawing.Size(48, 23)
        Me.txt_fax_top.TabIndex = 15
        Me.txt_fax_top.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txt_mobile_bottom
        '
        Me.txt_mobile_bottom.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt_mobile_bottom.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txt_mobile_bottom.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txt_mobile_bottom.LmitType = LimitTextBox.num_LmitType.NUMERIC
        Me.txt_mobile_bottom.Location = New System.Drawing.Point(506, 130)
        Me.txt_mobile_bottom.MaxLength = 4
        Me.txt_mobile_bottom.Name = "txt_mobile_bottom"
        Me.txt_mobile_bottom.Size = New System.Drawing.Size(48, 23)
        Me.txt_mobile_bottom.TabIndex = 14
        Me.txt_mobile_bottom.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txt_mobile_middle
        '
        Me.txt_mobile_middle.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt_mobile_middle.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txt_mobile_middle.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txt_mobile_middle.LmitType = LimitTextBox.num_LmitType.NUMERIC
        Me.txt_mobile_middle.Location = New System.Drawing.Point(442, 130)
        Me.txt_mobile_middle.MaxLength = 4
        Me.txt_mobile_middle.Name = "txt_mobile_middle"
        Me.txt_mobile_middle.Size = New System.Drawing.Size(48, 23)
        Me.txt_mobile_middle.TabIndex = 13
        Me.txt_mobile_middle.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txt_mobile_top
        '
        Me.txt_mobile_top.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt_mobile_top.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txt_mobile_top.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txt_mobile_top.LmitType = LimitTextBox.num_LmitType.NUMERIC
        Me.txt_mobile_top.Location = New System.Drawing.Point(378, 130)
        Me.txt_mobile_top.MaxLength = 5
        Me.txt_mobile_top.Name = "txt_mobile_top"
        Me.txt_mobile_top.Size = New System.Drawing.Size(48, 23)
        Me.txt_mobile_top.TabIndex = 12
        Me.txt_mobile_top.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txt_phone_bottom
        '
        Me.txt_phone_bottom.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt_phone_bottom.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txt_phone_bottom.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txt_phone_bottom.LmitType = LimitTextBox.num_LmitType.NUMERIC
        Me.txt_phone_bottom.Location = New System.Drawing.Point(243, 130)
        Me.txt_phone_bottom.MaxLength = 4
        Me.txt_phone_bottom.Name = "txt_phone_bottom"
        Me.txt_phone_bottom.Size = New System.Drawing.Size(48, 23)
        Me.txt_phone_bottom.TabIndex = 11
        Me.txt_phone_bottom.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txt_phone_middle
        '
        Me.txt_phone_middle.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt_phone_middle.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txt_phone_middle.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txt_phone_middle.LmitType = LimitTextBox.num_LmitType.NUMERIC
        Me.txt_phone_middle.Location = New System.Drawing.Point(179, 130)
        Me.txt_phone_middle.MaxLength = 4
        Me.txt_phone_middle.Name = "txt_phone_middle"
        Me.txt_phone_middle.Size = New System.Drawing.Size(48, 23)
        Me.txt_phone_middle.TabIndex = 10
        Me.txt_phone_middle.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txt_phone_top
        '
        Me.txt_phone_top.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt_phone_top.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txt_phone_top.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txt_phone_top.LmitType = LimitTextBox.num_LmitType.NUMERIC
        Me.txt_phone_top.Location = New System.Drawing.Point(115, 130)
        Me.txt_phone_top.MaxLength = 5
        Me.txt_phone_top.Name = "txt_phone_top"
        Me.txt_phone_top.Size = New System.Drawing.Size(48, 23)
        Me.txt_phone_top.TabIndex = 9
        Me.txt_phone_top.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txt_zip_bottom
        '
        Me.txt_zip_bottom.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt_zip_bottom.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txt_zip_bottom.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txt_zip_bottom.LmitType = LimitTextBox.num_LmitType.NUMERIC
        Me.txt_zip_bottom.Location = New System.Drawing.Point(179, 61)
        Me.txt_zip_bottom.MaxLength = 4
        Me.txt_zip_bottom.Name = "txt_zip_bottom"
        Me.txt_zip_bottom.Size = New System.Drawing.Size(64, 23)
        Me.txt_zip_bottom.TabIndex = 6
        Me.txt_zip_bottom.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txt_zip_top
        '
        Me.txt_zip_top.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt_zip_top.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txt_zip_top.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txt_zip_top.LmitType = LimitTextBox.num_LmitType.NUMERIC
        Me.txt_zip_top.Location = New System.Drawing.Point(115, 61)
        Me.txt_zip_top.MaxLength = 3
        Me.txt_zip_top.Name = "txt_zip_top"
        Me.txt_zip_top.Size = New System.Drawing.Size(48, 23)
        Me.txt_zip_top.TabIndex = 5
        Me.txt_zip_top.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label3
        '
        Me.Label3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label3.Location = New System.Drawing.Point(19, 153)
        Me.Label3.Name = "Label3"
        Me.Label3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label3.Size = New System.Drawing.Size(96, 23)
        Me.Label3.TabIndex = 177
        Me.Label3.Text = "メールアドレス"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label13
        '
        Me.Label13.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label13.Location = New System.Drawing.Point(263, 153)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(22, 23)
        Me.Label13.TabIndex = 173
        Me.Label13.Text = "@"
        Me.Label13.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label12
        '
        Me.Label12.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label12.Location = New System.Drawing.Point(309, 176)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(22, 23)
        Me.Label12.TabIndex = 172
        Me.Label12.Text = "日"
        Me.Label12.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label11
        '
        Me.Label11.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label11.Location = New System.Drawing.Point(247, 175)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(22, 23)
        Me.Label11.TabIndex = 171
        Me.Label11.Text = "月"
        Me.Label11.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label10
        '
        Me.Label10.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label10.Location = New System.Drawing.Point(179, 175)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(22, 23)
        Me.Label10.TabIndex = 170
        Me.Label10.Text = "年"
        Me.Label10.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'cmb_day
        '
        Me.cmb_day.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmb_day.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cmb_day.Items.AddRange(New Object() {"", "01", "02", "03", "04", "05", "06", "07", "08", "09", "10", "11", "12", "13", "14", "15", "16", "17", "18", "19", "20", "21", "22", "23", "24", "25", "26", "27", "28", "29", "30", "31"})
        Me.cmb_day.Location = New System.Drawing.Point(269, 175)
        Me.cmb_day.Name = "cmb_day"
        Me.cmb_day.Size = New System.Drawing.Size(39, 24)
        Me.cmb_day.TabIndex = 22
        '
        'cmb_month
        '
        Me.cmb_month.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmb_month.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cmb_month.Items.AddRange(New Object() {"", "01", "02", "03", "04", "05", "06", "07", "08", "09", "10", "11", "12"})
        Me.cmb_month.Location = New System.Drawing.Point(201, 175)
        Me.cmb_month.Name = "cmb_month"
        Me.cmb_month.Size = New System.Drawing.Size(45, 24)
        Me.cmb_month.TabIndex = 21
        '
        'cmb_year
        '
        Me.cmb_year.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmb_year.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cmb_year.Items.AddRange(New Object() {"1900", "1901", "1902", "1903", "1904", "1905", "1906", "1907", "1908", "1909", "1910", "1911", "1912", "1913", "1914", "1915", "1916", "1917", "1918", "1919", "1920", "1921", "1922", "1923", "1924", "1925", "1926", "1927", "1928", "1929", "1930", "1931", "1932", "1933", "1934", "1935", "1936", "1937", "1938", "1939", "1940", "1941", "1942", "1943", "1944", "1945", "1946", "1947", "1948", "1949", "1950", "1951", "1952", "1953", "1954", "1955", "1956", "1957", "1958", "1959", "1960", "1961", "1962", "1963", "1964", "1965", "1966", "1967", "1968", "1969", "1970", "1971", "1972", "1973", "1974", "1975", "1976", "1977", "1978", "1979", "1980", "1981", "1982", "1983", "1984", "1985", "1986", "1987", "1988", "1989", "1990", "1991", "1992", "1993", "1994", "1995", "1996", "1997", "1998", "1999", "2000", "2001", "2002", "2003", "2004", "2005", "2006", "2007"})
        Me.cmb_year.Location = New System.Drawing.Point(115, 175)
        Me.cmb_year.Name = "cmb_year"
        Me.cmb_year.Size = New System.Drawing.Size(63, 24)
        Me.cmb_year.TabIndex = 20
        '
        'Label9
        '
        Me.Label9.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label9.Location = New System.Drawing.Point(749, 130)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(16, 23)
        Me.Label9.TabIndex = 165
        Me.Label9.Text = "-"
        Me.Label9.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label8
        '
        Me.Label8.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label8.Location = New System.Drawing.Point(685, 130)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(16, 23)
        Me.Label8.TabIndex = 164
        Me.Label8.Text = "-"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label7
        '
        Me.Label7.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label7.Location = New System.Drawing.Point(490, 130)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(16, 23)
        Me.Label7.TabIndex = 163
        Me.Label7.Text = "-"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label6
        '
        Me.Label6.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label6.Location = New System.Drawing.Point(426, 130)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(16, 23)
        Me.Label6.TabIndex = 162
        Me.Label6.Text = "-"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'cmb_sex
        '
        Me.cmb_sex.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmb_sex.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cmb_sex.Items.AddRange(New Object() {"", "男", "女"})
        Me.cmb_sex.Location = New System.Drawing.Point(486, 153)
        Me.cmb_sex.Name = "cmb_sex"
        Me.cmb_sex.Size = New System.Drawing.Size(43, 24)
        Me.cmb_sex.TabIndex = 23
        '
        'Label4
        '
        Me.Label4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label4.Location = New System.Drawing.Point(529, 153)
        Me.Label4.Name = "Label4"
        Me.Label4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label4.Size = New System.Drawing.Size(93, 23)
        Me.Label4.TabIndex = 157
        Me.Label4.Text = "個人法人種別"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label5
        '
        Me.Label5.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label5.Location = New System.Drawing.Point(442, 153)
        Me.Label5.Name = "Label5"
        Me.Label5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label5.Size = New System.Drawing.Size(44, 23)
        Me.Label5.TabIndex = 155
        Me.Label5.Text = "性別"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label14
        '
        Me.Label14.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label14.Location = New System.Drawing.Point(291, 130)
        Me.Label14.Name = "Label14"
        Me.Label14.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label14.Size = New System.Drawing.Size(87, 23)
        Me.Label14.TabIndex = 150
        Me.Label14.Text = "電話番号2"
        Me.Label14.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label15
        '
        Me.Label15.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label15.Location = New System.Drawing.Point(554, 130)
        Me.Label15.Name = "Label15"
        Me.Label15.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label15.Size = New System.Drawing.Size(83, 23)
        Me.Label15.TabIndex = 147
        Me.Label15.Text = "FAX"
        Me.Label15.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'btn_customer_zip_search
        '
        Me.btn_customer_zip_search.BackColor = System.Drawing.Color.Gainsboro
        Me.btn_customer_zip_search.Location = New System.Drawing.Point(244, 61)
        Me.btn_customer_zip_search.Name = "btn_customer_zip_search"
        Me.btn_customer_zip_search.Size = New System.Drawing.Size(111, 23)
        Me.btn_customer_zip_search.TabIndex = 166
        Me.btn_customer_zip_search.TabStop = False
        Me.btn_customer_zip_search.Text = "郵便番号から入力"
        Me.btn_customer_zip_search.UseVisualStyleBackColor = False
        '
        'txt_memo
        '
        Me.txt_memo.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt_memo.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txt_memo.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.txt_memo.Location = New System.Drawing.Point(115, 223)
        Me.txt_memo.MaxLength = 200
        Me.txt_memo.Multiline = True
        Me.txt_memo.Name = "txt_memo"
        Me.txt_memo.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txt_memo.Size = New System.Drawing.Size(697, 63)
        Me.txt_memo.TabIndex = 25
        '
        'Label44
        '
        Me.Label44.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label44.Location = New System.Drawing.Point(19, 222)
        Me.Label44.Name = "Label44"
        Me.Label44.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label44.Size = New System.Drawing.Size(96, 64)
        Me.Label44.TabIndex = 175
        Me.Label44.Text = "メモ" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "(200文字)"
        Me.Label44.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label16
        '
        Me.Label16.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label16.Location = New System.Drawing.Point(227, 130)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(16, 23)
        Me.Label16.TabIndex = 161
        Me.Label16.Text = "-"
        Me.Label16.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label17
        '
        Me.Label17.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label17.Location = New System.Drawing.Point(163, 130)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(16, 23)
        Me.Label17.TabIndex = 160
        Me.Label17.Text = "-"
        Me.Label17.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label18
        '
        Me.Label18.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label18.Location = New System.Drawing.Point(163, 61)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(16, 23)
        Me.Label18.TabIndex = 159
        Me.Label18.Text = "-"
        Me.Label18.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'cmb_kind
        '
        Me.cmb_kind.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmb_kind.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cmb_kind.Items.AddRange(New Object() {"", "法人", "個人"})
        Me.cmb_kind.Location = New System.Drawing.Point(622, 153)
        Me.cmb_kind.Name = "cmb_kind"
        Me.cmb_kind.Size = New System.Drawing.Size(75, 24)
        Me.cmb_kind.TabIndex = 24
        '
        'txt_address2
        '
        Me.txt_address2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt_address2.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txt_address2.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.txt_address2.Location = New System.Drawing.Point(115, 107)
        Me.txt_address2.MaxLength = 150
        Me.txt_address2.Name = "txt_address2"
        Me.txt_address2.Size = New System.Drawing.Size(698, 23)
        Me.txt_address2.TabIndex = 8
        '
        'txt_address
        '
        Me.txt_address.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt_address.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txt_address.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.txt_address.Location = New System.Drawing.Point(115, 84)
        Me.txt_address.MaxLength = 300
        Me.txt_address.Name = "txt_address"
        Me.txt_address.Size = New System.Drawing.Size(698, 23)
        Me.txt_address.TabIndex = 7
        '
        'txt_name
        '
        Me.txt_name.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt_name.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txt_name.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.txt_name.Location = New System.Drawing.Point(115, 38)
        Me.txt_name.MaxLength = 40
        Me.txt_name.Name = "txt_name"
        Me.txt_name.Size = New System.Drawing.Size(240, 23)
        Me.txt_name.TabIndex = 3
        '
        'txt_recognition
        '
        Me.txt_recognition.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt_recognition.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txt_recognition.Location = New System.Drawing.Point(459, 15)
        Me.txt_recognition.MaxLength = 25
        Me.txt_recognition.Name = "txt_recognition"
        Me.txt_recognition.Size = New System.Drawing.Size(354, 23)
        Me.txt_recognition.TabIndex = 2
        '
        'txt_customer_cd
        '
        Me.txt_customer_cd.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt_customer_cd.Enabled = False
        Me.txt_customer_cd.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txt_customer_cd.Location = New System.Drawing.Point(115, 15)
        Me.txt_customer_cd.MaxLength = 100
        Me.txt_customer_cd.Name = "txt_customer_cd"
        Me.txt_customer_cd.Size = New System.Drawing.Size(240, 23)
        Me.txt_customer_cd.TabIndex = 1
        '
        'Label19
        '
        Me.Label19.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label19.Location = New System.Drawing.Point(19, 176)
        Me.Label19.Name = "Label19"
        Me.Label19.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label19.Size = New System.Drawing.Size(96, 23)
        Me.Label19.TabIndex = 153
        Me.Label19.Text = "生年月日"
        Me.Label19.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label20
        '
        Me.Label20.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label20.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label20.ForeColor = System.Drawing.Color.Blue
        Me.Label20.Location = New System.Drawing.Point(19, 130)
        Me.Label20.Name = "Label20"
        Me.Label20.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label20.Size = New System.Drawing.Size(96, 23)
        Me.Label20.TabIndex = 145
        Me.Label20.Text = "電話番号1"
        Me.Label20.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label21
        '
        Me.Label21.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label21.Location = New System.Drawing.Point(19, 107)
        Me.Label21.Name = "Label21"
        Me.Label21.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label21.Size = New System.Drawing.Size(96, 23)
        Me.Label21.TabIndex = 143
        Me.Label21.Text = "(マンション名など)"
        Me.Label21.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label22
        '
        Me.Label22.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label22.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label22.ForeColor = System.Drawing.Color.Blue
        Me.Label22.Location = New System.Drawing.Point(19, 84)
        Me.Label22.Name = "Label22"
        Me.Label22.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label22.Size = New System.Drawing.Size(96, 23)
        Me.Label22.TabIndex = 142
        Me.Label22.Text = "お客様住所"
        Me.Label22.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label23
        '
        Me.Label23.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label23.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label23.ForeColor = System.Drawing.Color.Blue
        Me.Label23.Location = New System.Drawing.Point(355, 38)
        Me.Label23.Name = "Label23"
        Me.Label23.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label23.Size = New System.Drawing.Size(104, 23)
        Me.Label23.TabIndex = 138
        Me.Label23.Text = "カナ"
        Me.Label23.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label24
        '
        Me.Label24.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label24.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label24.ForeColor = System.Drawing.Color.Blue
        Me.Label24.Location = New System.Drawing.Point(19, 38)
        Me.Label24.Name = "Label24"
        Me.Label24.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label24.Size = New System.Drawing.Size(96, 23)
        Me.Label24.TabIndex = 135
        Me.Label24.Text = "氏名"
        Me.Label24.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label25
        '
        Me.Label25.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label25.Location = New System.Drawing.Point(355, 15)
        Me.Label25.Name = "Label25"
        Me.Label25.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label25.Size = New System.Drawing.Size(104, 23)
        Me.Label25.TabIndex = 134
        Me.Label25.Text = "顧客認識番号"
        Me.Label25.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label26
        '
        Me.Label26.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label26.Location = New System.Drawing.Point(19, 15)
        Me.Label26.Name = "Label26"
        Me.Label26.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label26.Size = New System.Drawing.Size(96, 23)
        Me.Label26.TabIndex = 132
        Me.Label26.Text = "顧客コード"
        Me.Label26.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label27
        '
        Me.Label27.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label27.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label27.ForeColor = System.Drawing.Color.Blue
        Me.Label27.Location = New System.Drawing.Point(19, 61)
        Me.Label27.Name = "Label27"
        Me.Label27.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label27.Size = New System.Drawing.Size(96, 23)
        Me.Label27.TabIndex = 140
        Me.Label27.Text = "郵便番号"
        Me.Label27.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label28
        '
        Me.Label28.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label28.Location = New System.Drawing.Point(355, 61)
        Me.Label28.Name = "Label28"
        Me.Label28.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label28.Size = New System.Drawing.Size(458, 23)
        Me.Label28.TabIndex = 158
        Me.Label28.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'grp_job
        '
        Me.grp_job.BackColor = System.Drawing.Color.FromArgb(CType(CType(130, Byte), Integer), CType(CType(195, Byte), Integer), CType(CType(240, Byte), Integer))
        Me.grp_job.Controls.Add(Me.txt_job_mail_bottom)
        Me.grp_job.Controls.Add(Me.txt_job_fax_bottom)
        Me.grp_job.Controls.Add(Me.txt_job_mail_top)
        Me.grp_job.Controls.Add(Me.txt_job_fax_middle)
        Me.grp_job.Controls.Add(Me.Label46)
        Me.grp_job.Controls.Add(Me.txt_job_fax_top)
        Me.grp_job.Controls.Add(Me.Label2)
        Me.grp_job.Controls.Add(Me.txt_job_direct_bottom)
        Me.grp_job.Controls.Add(Me.txt_job_direct_middle)
        Me.grp_job.Controls.Add(Me.txt_job_direct_top)
        Me.grp_job.Controls.Add(Me.txt_job_phone_bottom)
        Me.grp_job.Controls.Add(Me.txt_job_phone_middle)
        Me.grp_job.Controls.Add(Me.txt_job_phone_top)
        Me.grp_job.Controls.Add(Me.txt_job_zip_bottom)
        Me.grp_job.Controls.Add(Me.txt_job_zip_top)
        Me.grp_job.Controls.Add(Me.txt_job_memo)
        Me.grp_job.Controls.Add(Me.Label1)
        Me.grp_job.Controls.Add(Me.txt_job_address2)
        Me.grp_job.Controls.Add(Me.Label61)
        Me.grp_job.Controls.Add(Me.btn_job_zip_search)
        Me.grp_job.Controls.Add(Me.cmb_job)
        Me.grp_job.Controls.Add(Me.Label32)
        Me.grp_job.Controls.Add(Me.txt_post)
        Me.grp_job.Controls.Add(Me.txt_section)
        Me.grp_job.Controls.Add(Me.Label33)
        Me.grp_job.Controls.Add(Me.txt_corp_name)
        Me.grp_job.Controls.Add(Me.Label29)
        Me.grp_job.Controls.Add(Me.Label39)
        Me.grp_job.Controls.Add(Me.Label34)
        Me.grp_job.Controls.Add(Me.Label30)
        Me.grp_job.Controls.Add(Me.Label31)
        Me.grp_job.Controls.Add(Me.Label35)
        Me.grp_job.Controls.Add(Me.Label36)
        Me.grp_job.Controls.Add(Me.txt_job_address)
        Me.grp_job.Controls.Add(Me.Label37)
        Me.grp_job.Controls.Add(Me.Label40)
        Me.grp_job.Controls.Add(Me.Label43)
        Me.grp_job.Controls.Add(Me.Label38)
        Me.grp_job.Controls.Add(Me.Label42)
        Me.grp_job.Controls.Add(Me.Label41)
        Me.grp_job.Controls.Add(Me.Label45)
        Me.grp_job.Location = New System.Drawing.Point(10, 312)
        Me.grp_job.Name = "grp_job"
        Me.grp_job.Size = New System.Drawing.Size(832, 251)
        Me.grp_job.TabIndex = 2
        Me.grp_job.TabStop = False
        Me.grp_job.Text = "勤務先"
        '
        'txt_job_mail_bottom
        '
        Me.txt_job_mail_bottom.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt_job_mail_bottom.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txt_job_mail_bottom.ImeMode = System.Windows.Forms.ImeMode.Alpha
        Me.txt_job_mail_bottom.LmitType = LimitTextBox.num_LmitType.MAIL
        Me.txt_job_mail_bottom.Location = New System.Drawing.Point(272, 178)
        Me.txt_job_mail_bottom.MaxLength = 50
        Me.txt_job_mail_bottom.Name = "txt_job_mail_bottom"
        Me.txt_job_mail_bottom.Size = New System.Drawing.Size(154, 23)
        Me.txt_job_mail_bottom.TabIndex = 19
        '
        'txt_job_fax_bottom
        '
        Me.txt_job_fax_bottom.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt_job_fax_bottom.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txt_job_fax_bottom.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txt_job_fax_bottom.LmitType = LimitTextBox.num_LmitType.NUMERIC
        Me.txt_job_fax_bottom.Location = New System.Drawing.Point(765, 155)
        Me.txt_job_fax_bottom.MaxLength = 4
        Me.txt_job_fax_bottom.Name = "txt_job_fax_bottom"
        Me.txt_job_fax_bottom.Size = New System.Drawing.Size(48, 23)
        Me.txt_job_fax_bottom.TabIndex = 17
        Me.txt_job_fax_bottom.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txt_job_mail_top
        '
        Me.txt_job_mail_top.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt_job_mail_top.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txt_job_mail_top.ImeMode = System.Windows.Forms.ImeMode.Alpha
        Me.txt_job_mail_top.LmitType = LimitTextBox.num_LmitType.MAIL
        Me.txt_job_mail_top.Location = New System.Drawing.Point(115, 178)
        Me.txt_job_mail_top.MaxLength = 50
        Me.txt_job_mail_top.Name = "txt_job_mail_top"
        Me.txt_job_mail_top.Size = New System.Drawing.Size(135, 23)
        Me.txt_job_mail_top.TabIndex = 18
        '
        'txt_job_fax_middle
        '
        Me.txt_job_fax_middle.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt_job_fax_middle.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txt_job_fax_middle.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txt_job_fax_middle.LmitType = LimitTextBox.num_LmitType.NUMERIC
        Me.txt_job_fax_middle.Location = New System.Drawing.Point(701, 155)
        Me.txt_job_fax_middle.MaxLength = 4
        Me.txt_job_fax_middle.Name = "txt_job_fax_middle"
        Me.txt_job_fax_middle.Size = New System.Drawing.Size(48, 23)
        Me.txt_job_fax_middle.TabIndex = 16
        Me.txt_job_fax_middle.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label46
        '
        Me.Label46.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label46.Location = New System.Drawing.Point(250, 178)
        Me.Label46.Name = "Label46"
        Me.Label46.Size = New System.Drawing.Size(22, 23)
        Me.Label46.TabIndex = 184
        Me.Label46.Text = "@"
        Me.Label46.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txt_job_fax_top
        '
        Me.txt_job_fax_top.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt_job_fax_top.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txt_job_fax_top.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txt_job_fax_top.LmitType = LimitTextBox.num_LmitType.NUMERIC
        Me.txt_job_fax_top.Location = New System.Drawing.Point(637, 155)
        Me.txt_job_fax_top.MaxLength = 5
        Me.txt_job_fax_top.Name = "txt_job_fax_top"
        Me.txt_job_fax_top.Size = New System.Drawing.Size(48, 23)
        Me.txt_job_fax_top.TabIndex = 15
        Me.txt_job_fax_top.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label2
        '
        Me.Label2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label2.Location = New System.Drawing.Point(19, 178)
        Me.Label2.Name = "Label2"
        Me.Label2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label2.Size = New System.Drawing.Size(96, 23)
        Me.Label2.TabIndex = 183
        Me.Label2.Text = "メールアドレス"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txt_job_direct_bottom
        '
        Me.txt_job_direct_bottom.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt_job_direct_bottom.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txt_job_direct_bottom.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txt_job_direct_bottom.LmitType = LimitTextBox.num_LmitType.NUMERIC
        Me.txt_job_direct_bottom.Location = New System.Drawing.Point(506, 155)
        Me.txt_job_direct_bottom.MaxLength = 4
        Me.txt_job_direct_bottom.Name = "txt_job_direct_bottom"
        Me.txt_job_direct_bottom.Size = New System.Drawing.Size(48, 23)
        Me.txt_job_direct_bottom.TabIndex = 14
        Me.txt_job_direct_bottom.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txt_job_direct_middle
        '
        Me.txt_job_direct_middle.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt_job_direct_middle.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txt_job_direct_middle.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txt_job_direct_middle.LmitType = LimitTextBox.num_LmitType.NUMERIC
        Me.txt_job_direct_middle.Location = New System.Drawing.Point(442, 155)
        Me.txt_job_direct_middle.MaxLength = 4
        Me.txt_job_direct_middle.Name = "txt_job_direct_middle"
        Me.txt_job_direct_middle.Size = New System.Drawing.Size(48, 23)
        Me.txt_job_direct_middle.TabIndex = 13
        Me.txt_job_direct_middle.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txt_job_direct_top
        '
        Me.txt_job_direct_top.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt_job_direct_top.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txt_job_direct_top.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txt_job_direct_top.LmitType = LimitTextBox.num_LmitType.NUMERIC
        Me.txt_job_direct_top.Location = New System.Drawing.Point(378, 155)
        Me.txt_job_direct_top.MaxLength = 5
        Me.txt_job_direct_top.Name = "txt_job_direct_top"
        Me.txt_job_direct_top.Size = New System.Drawing.Size(48, 23)
        Me.txt_job_direct_top.TabIndex = 12
        Me.txt_job_direct_top.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txt_job_phone_bottom
        '
        Me.txt_job_phone_bottom.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt_job_phone_bottom.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txt_job_phone_bottom.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txt_job_phone_bottom.LmitType = LimitTextBox.num_LmitType.NUMERIC
        Me.txt_job_phone_bottom.Location = New System.Drawing.Point(243, 155)
        Me.txt_job_phone_bottom.MaxLength = 4
        Me.txt_job_phone_bottom.Name = "txt_job_phone_bottom"
        Me.txt_job_phone_bottom.Size = New System.Drawing.Size(48, 23)
        Me.txt_job_phone_bottom.TabIndex = 11
        Me.txt_job_phone_bottom.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txt_job_phone_middle
        '
        Me.txt_job_phone_middle.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt_job_phone_middle.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txt_job_phone_middle.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txt_job_phone_middle.LmitType = LimitTextBox.num_LmitType.NUMERIC
        Me.txt_job_phone_middle.Location = New System.Drawing.Point(179, 155)
        Me.txt_job_phone_middle.MaxLength = 4
        Me.txt_job_phone_middle.Name = "txt_job_phone_middle"
        Me.txt_job_phone_middle.Size = New System.Drawing.Size(48, 23)
        Me.txt_job_phone_middle.TabIndex = 10
        Me.txt_job_phone_middle.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txt_job_phone_top
        '
        Me.txt_job_phone_top.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt_job_phone_top.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txt_job_phone_top.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txt_job_phone_top.LmitType = LimitTextBox.num_LmitType.NUMERIC
        Me.txt_job_phone_top.Location = New System.Drawing.Point(115, 155)
        Me.txt_job_phone_top.MaxLength = 5
        Me.txt_job_phone_top.Name = "txt_job_phone_top"
        Me.txt_job_phone_top.Size = New System.Drawing.Size(48, 23)
        Me.txt_job_phone_top.TabIndex = 9
        Me.txt_job_phone_top.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txt_job_zip_bottom
        '
        Me.txt_job_zip_bottom.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt_job_zip_bottom.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txt_job_zip_bottom.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txt_job_zip_bottom.LmitType = LimitTextBox.num_LmitType.NUMERIC
        Me.txt_job_zip_bottom.Location = New System.Drawing.Point(179, 86)
        Me.txt_job_zip_bottom.MaxLength = 4
        Me.txt_job_zip_bottom.Name = "txt_job_zip_bottom"
        Me.txt_job_zip_bottom.Size = New System.Drawing.Size(64, 23)
        Me.txt_job_zip_bottom.TabIndex = 6
        Me.txt_job_zip_bottom.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txt_job_zip_top
        '
        Me.txt_job_zip_top.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt_job_zip_top.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txt_job_zip_top.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txt_job_zip_top.LmitType = LimitTextBox.num_LmitType.NUMERIC
        Me.txt_job_zip_top.Location = New System.Drawing.Point(115, 86)
        Me.txt_job_zip_top.MaxLength = 3
        Me.txt_job_zip_top.Name = "txt_job_zip_top"
        Me.txt_job_zip_top.Size = New System.Drawing.Size(48, 23)
        Me.txt_job_zip_top.TabIndex = 5
        Me.txt_job_zip_top.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txt_job_memo
        '
        Me.txt_job_memo.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt_job_memo.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txt_job_memo.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.txt_job_memo.Location = New System.Drawing.Point(115, 201)
        Me.txt_job_memo.MaxLength = 200
        Me.txt_job_memo.Multiline = True
        Me.txt_job_memo.Name = "txt_job_memo"
        Me.txt_job_memo.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txt_job_memo.Size = New System.Drawing.Size(698, 43)
        Me.txt_job_memo.TabIndex = 20
        '
        'Label1
        '
        Me.Label1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label1.Location = New System.Drawing.Point(19, 201)
        Me.Label1.Name = "Label1"
        Me.Label1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label1.Size = New System.Drawing.Size(96, 43)
        Me.Label1.TabIndex = 176
        Me.Label1.Text = "メモ" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "(200文字)"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txt_job_address2
        '
        Me.txt_job_address2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt_job_address2.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txt_job_address2.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.txt_job_address2.Location = New System.Drawing.Point(115, 132)
        Me.txt_job_address2.MaxLength = 150
        Me.txt_job_address2.Name = "txt_job_address2"
        Me.txt_job_address2.Size = New System.Drawing.Size(698, 23)
        Me.txt_job_address2.TabIndex = 8
        '
        'Label61
        '
        Me.Label61.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label61.Location = New System.Drawing.Point(19, 132)
        Me.Label61.Name = "Label61"
        Me.Label61.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label61.Size = New System.Drawing.Size(96, 23)
        Me.Label61.TabIndex = 144
        Me.Label61.Text = "(ビル名など)"
        Me.Label61.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'btn_job_zip_search
        '
        Me.btn_job_zip_search.BackColor = System.Drawing.Color.Gainsboro
        Me.btn_job_zip_search.Location = New System.Drawing.Point(244, 86)
        Me.btn_job_zip_search.Name = "btn_job_zip_search"
        Me.btn_job_zip_search.Size = New System.Drawing.Size(111, 23)
        Me.btn_job_zip_search.TabIndex = 122
        Me.btn_job_zip_search.TabStop = False
        Me.btn_job_zip_search.Text = "郵便番号から入力"
        Me.btn_job_zip_search.UseVisualStyleBackColor = False
        '
        'cmb_job
        '
        Me.cmb_job.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmb_job.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cmb_job.Location = New System.Drawing.Point(115, 16)
        Me.cmb_job.Name = "cmb_job"
        Me.cmb_job.Size = New System.Drawing.Size(168, 24)
        Me.cmb_job.TabIndex = 1
        '
        'Label32
        '
        Me.Label32.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label32.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label32.Location = New System.Drawing.Point(749, 155)
        Me.Label32.Name = "Label32"
        Me.Label32.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label32.Size = New System.Drawing.Size(16, 23)
        Me.Label32.TabIndex = 119
        Me.Label32.Text = "-"
        Me.Label32.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txt_post
        '
        Me.txt_post.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt_post.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txt_post.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.txt_post.Location = New System.Drawing.Point(541, 63)
        Me.txt_post.MaxLength = 25
        Me.txt_post.Name = "txt_post"
        Me.txt_post.Size = New System.Drawing.Size(272, 23)
        Me.txt_post.TabIndex = 4
        '
        'txt_section
        '
        Me.txt_section.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt_section.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txt_section.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.txt_section.Location = New System.Drawing.Point(115, 63)
        Me.txt_section.MaxLength = 25
        Me.txt_section.Name = "txt_section"
        Me.txt_section.Size = New System.Drawing.Size(344, 23)
        Me.txt_section.TabIndex = 3
        '
        'Label33
        '
        Me.Label33.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label33.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label33.Location = New System.Drawing.Point(685, 155)
        Me.Label33.Name = "Label33"
        Me.Label33.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label33.Size = New System.Drawing.Size(16, 23)
        Me.Label33.TabIndex = 117
        Me.Label33.Text = "-"
        Me.Label33.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txt_corp_name
        '
        Me.txt_corp_name.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt_corp_name.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txt_corp_name.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.txt_corp_name.Location = New System.Drawing.Point(115, 40)
        Me.txt_corp_name.MaxLength = 50
        Me.txt_corp_name.Name = "txt_corp_name"
        Me.txt_corp_name.Size = New System.Drawing.Size(698, 23)
        Me.txt_corp_name.TabIndex = 2
        '
        'Label29
        '
        Me.Label29.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label29.Location = New System.Drawing.Point(459, 63)
        Me.Label29.Name = "Label29"
        Me.Label29.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label29.Size = New System.Drawing.Size(82, 23)
        Me.Label29.TabIndex = 90
        Me.Label29.Text = "役職"
        Me.Label29.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label39
        '
        Me.Label39.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label39.Location = New System.Drawing.Point(554, 155)
        Me.Label39.Name = "Label39"
        Me.Label39.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label39.Size = New System.Drawing.Size(83, 23)
        Me.Label39.TabIndex = 103
        Me.Label39.Text = "FAX"
        Me.Label39.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label34
        '
        Me.Label34.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label34.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label34.Location = New System.Drawing.Point(490, 155)
        Me.Label34.Name = "Label34"
        Me.Label34.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label34.Size = New System.Drawing.Size(16, 23)
        Me.Label34.TabIndex = 115
        Me.Label34.Text = "-"
        Me.Label34.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label30
        '
        Me.Label30.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label30.Location = New System.Drawing.Point(19, 63)
        Me.Label30.Name = "Label30"
        Me.Label30.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label30.Size = New System.Drawing.Size(96, 23)
        Me.Label30.TabIndex = 89
        Me.Label30.Text = "部門名"
        Me.Label30.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label31
        '
        Me.Label31.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label31.Location = New System.Drawing.Point(19, 40)
        Me.Label31.Name = "Label31"
        Me.Label31.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label31.Size = New System.Drawing.Size(96, 23)
        Me.Label31.TabIndex = 88
        Me.Label31.Text = "会社名"
        Me.Label31.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label35
        '
        Me.Label35.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label35.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label35.Location = New System.Drawing.Point(426, 155)
        Me.Label35.Name = "Label35"
        Me.Label35.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label35.Size = New System.Drawing.Size(16, 23)
        Me.Label35.TabIndex = 112
        Me.Label35.Text = "-"
        Me.Label35.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label36
        '
        Me.Label36.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label36.Location = New System.Drawing.Point(19, 17)
        Me.Label36.Name = "Label36"
        Me.Label36.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label36.Size = New System.Drawing.Size(96, 23)
        Me.Label36.TabIndex = 87
        Me.Label36.Text = "職業種別"
        Me.Label36.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txt_job_address
        '
        Me.txt_job_address.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt_job_address.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txt_job_address.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.txt_job_address.Location = New System.Drawing.Point(115, 109)
        Me.txt_job_address.MaxLength = 300
        Me.txt_job_address.Name = "txt_job_address"
        Me.txt_job_address.Size = New System.Drawing.Size(698, 23)
        Me.txt_job_address.TabIndex = 7
        '
        'Label37
        '
        Me.Label37.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label37.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label37.Location = New System.Drawing.Point(227, 155)
        Me.Label37.Name = "Label37"
        Me.Label37.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label37.Size = New System.Drawing.Size(16, 23)
        Me.Label37.TabIndex = 111
        Me.Label37.Text = "-"
        Me.Label37.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label40
        '
        Me.Label40.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label40.Location = New System.Drawing.Point(291, 155)
        Me.Label40.Name = "Label40"
        Me.Label40.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label40.Size = New System.Drawing.Size(87, 23)
        Me.Label40.TabIndex = 102
        Me.Label40.Text = "（直通）"
        Me.Label40.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label43
        '
        Me.Label43.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label43.Location = New System.Drawing.Point(19, 86)
        Me.Label43.Name = "Label43"
        Me.Label43.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label43.Size = New System.Drawing.Size(96, 23)
        Me.Label43.TabIndex = 97
        Me.Label43.Text = "郵便番号"
        Me.Label43.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label38
        '
        Me.Label38.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label38.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label38.Location = New System.Drawing.Point(163, 155)
        Me.Label38.Name = "Label38"
        Me.Label38.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label38.Size = New System.Drawing.Size(16, 23)
        Me.Label38.TabIndex = 109
        Me.Label38.Text = "-"
        Me.Label38.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label42
        '
        Me.Label42.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label42.Location = New System.Drawing.Point(19, 109)
        Me.Label42.Name = "Label42"
        Me.Label42.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label42.Size = New System.Drawing.Size(96, 23)
        Me.Label42.TabIndex = 99
        Me.Label42.Text = "会社住所"
        Me.Label42.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label41
        '
        Me.Label41.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label41.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label41.Location = New System.Drawing.Point(163, 86)
        Me.Label41.Name = "Label41"
        Me.Label41.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label41.Size = New System.Drawing.Size(16, 23)
        Me.Label41.TabIndex = 107
        Me.Label41.Text = "-"
        Me.Label41.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label45
        '
        Me.Label45.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label45.Location = New System.Drawing.Point(19, 155)
        Me.Label45.Name = "Label45"
        Me.Label45.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label45.Size = New System.Drawing.Size(96, 23)
        Me.Label45.TabIndex = 101
        Me.Label45.Text = "電話番号"
        Me.Label45.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'btn_Customer_menu
        '
        Me.btn_Customer_menu.BackgroundImage = My.Resources.Resources.to_a
        Me.btn_Customer_menu.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.btn_Customer_menu.Location = New System.Drawing.Point(16, 8)
        Me.btn_Customer_menu.Name = "btn_Customer_menu"
        Me.btn_Customer_menu.Size = New System.Drawing.Size(184, 36)
        Me.btn_Customer_menu.TabIndex = 3
        '
        'pic_rogo
        '
        Me.pic_rogo.BackgroundImage = My.Resources.Resources.head_rogo_a
        Me.pic_rogo.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.pic_rogo.Location = New System.Drawing.Point(730, 0)
        Me.pic_rogo.Name = "pic_rogo"
        Me.pic_rogo.Size = New System.Drawing.Size(241, 44)
        Me.pic_rogo.TabIndex = 128
        Me.pic_rogo.TabStop = False
        '
        'cmb_attribute1
        '
        Me.cmb_attribute1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmb_attribute1.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cmb_attribute1.Items.AddRange(New Object() {"", "○"})
        Me.cmb_attribute1.Location = New System.Drawing.Point(387, 199)
        Me.cmb_attribute1.Name = "cmb_attribute1"
        Me.cmb_attribute1.Size = New System.Drawing.Size(55, 24)
        Me.cmb_attribute1.TabIndex = 251
        '
        'lbl_attribute1
        '
        Me.lbl_attribute1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_attribute1.Location = New System.Drawing.Point(269, 200)
        Me.lbl_attribute1.Name = "lbl_attribute1"
        Me.lbl_attribute1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbl_attribute1.Size = New System.Drawing.Size(118, 23)
        Me.lbl_attribute1.TabIndex = 250
        Me.lbl_attribute1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'cmb_attribute2
        '
        Me.cmb_attribute2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmb_attribute2.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cmb_attribute2.Items.AddRange(New Object() {"", "○"})
        Me.cmb_attribute2.Location = New System.Drawing.Point(560, 199)
        Me.cmb_attribute2.Name = "cmb_attribute2"
        Me.cmb_attribute2.Size = New System.Drawing.Size(55, 24)
        Me.cmb_attribute2.TabIndex = 253
        '
        'lbl_attribute2
        '
        Me.lbl_attribute2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_attribute2.Location = New System.Drawing.Point(442, 200)
        Me.lbl_attribute2.Name = "lbl_attribute2"
        Me.lbl_attribute2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbl_attribute2.Size = New System.Drawing.Size(118, 23)
        Me.lbl_attribute2.TabIndex = 252
        Me.lbl_attribute2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'frm_customer_regist
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 12)
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(200, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(974, 717)
        Me.ControlBox = False
        Me.Controls.Add(Me.pic_rogo)
        Me.Controls.Add(Me.GroupBox3)
        Me.Controls.Add(Me.btn_confirm)
        Me.Controls.Add(Me.btn_Customer_menu)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frm_customer_regist"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.GroupBox3.ResumeLayout(False)
        Me.grp_customer.ResumeLayout(False)
        Me.grp_customer.PerformLayout()
        Me.grp_job.ResumeLayout(False)
        Me.grp_job.PerformLayout()
        CType(Me.pic_rogo, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents btn_confirm As System.Windows.Forms.Button
    Friend WithEvents btn_Customer_menu As System.Windows.Forms.Button
    Friend WithEvents grp_customer As System.Windows.Forms.GroupBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents cmb_day As System.Windows.Forms.ComboBox
    Friend WithEvents cmb_month As System.Windows.Forms.ComboBox
    Friend WithEvents cmb_year As System.Windows.Forms.ComboBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents cmb_sex As System.Windows.Forms.ComboBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents btn_customer_zip_search As System.Windows.Forms.Button
    Friend WithEvents txt_memo As System.Windows.Forms.TextBox
    Friend WithEvents Label44 As System.Windows.Forms.Label
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents cmb_kind As System.Windows.Forms.ComboBox
    Friend WithEvents txt_address2 As System.Windows.Forms.TextBox
    Friend WithEvents txt_address As System.Windows.Forms.TextBox
    Friend WithEvents txt_name As System.Windows.Forms.TextBox
    Friend WithEvents txt_recognition As System.Windows.Forms.TextBox
    Friend WithEvents txt_customer_cd As System.Windows.Forms.TextBox
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents Label23 As System.Windows.Forms.Label
    Friend WithEvents Label24 As System.Windows.Forms.Label
    Friend WithEvents Label25 As System.Windows.Forms.Label
    Friend WithEvents Label26 As System.Windows.Forms.Label
    Friend WithEvents Label27 As System.Windows.Forms.Label
    Friend WithEvents Label28 As System.Windows.Forms.Label
    Friend WithEvents grp_job As System.Windows.Forms.GroupBox
    Friend WithEvents txt_job_address2 As System.Windows.Forms.TextBox
    Friend WithEvents Label61 As System.Windows.Forms.Label
    Friend WithEvents btn_job_zip_search As System.Windows.Forms.Button
    Friend WithEvents cmb_job As System.Windows.Forms.ComboBox
    Friend WithEvents Label32 As System.Windows.Forms.Label
    Friend WithEvents txt_post As System.Windows.Forms.TextBox
    Friend WithEvents txt_section As System.Windows.Forms.TextBox
    Friend WithEvents Label33 As System.Windows.Forms.Label
    Friend WithEvents txt_corp_name As System.Windows.Forms.TextBox
    Friend WithEvents Label29 As System.Windows.Forms.Label
    Friend WithEvents Label39 As System.Windows.Forms.Label
    Friend WithEvents Label34 As System.Windows.Forms.Label
    Friend WithEvents Label30 As System.Windows.Forms.Label
    Friend WithEvents Label31 As System.Windows.Forms.Label
    Friend WithEvents Label35 As System.Windows.Forms.Label
    Friend WithEvents Label36 As System.Windows.Forms.Label
    Friend WithEvents txt_job_address As System.Windows.Forms.TextBox
    Friend WithEvents Label37 As System.Windows.Forms.Label
    Friend WithEvents Label40 As System.Windows.Forms.Label
    Friend WithEvents Label43 As System.Windows.Forms.Label
    Friend WithEvents Label38 As System.Windows.Forms.Label
    Friend WithEvents Label42 As System.Windows.Forms.Label
    Friend WithEvents Label41 As System.Windows.Forms.Label
    Friend WithEvents Label45 As System.Windows.Forms.Label
    Friend WithEvents txt_job_memo As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents txt_zip_top As LimitTextBox
    Friend WithEvents txt_zip_bottom As LimitTextBox
    Friend WithEvents txt_phone_top As LimitTextBox
    Friend WithEvents txt_phone_middle As LimitTextBox
    Friend WithEvents txt_phone_bottom As LimitTextBox
    Friend WithEvents txt_mobile_top As LimitTextBox
    Friend WithEvents txt_mobile_middle As LimitTextBox
    Friend WithEvents txt_mobile_bottom As LimitTextBox
    Friend WithEvents txt_fax_top As LimitTextBox
    Friend WithEvents txt_fax_middle As LimitTextBox
    Friend WithEvents txt_fax_bottom As LimitTextBox
    Friend WithEvents txt_mail_top As LimitTextBox
    Friend WithEvents txt_mail_bottom As LimitTextBox
    Friend WithEvents txt_job_zip_top As LimitTextBox
    Friend WithEvents txt_job_zip_bottom As LimitTextBox
    Friend WithEvents txt_job_phone_top As LimitTextBox
    Friend WithEvents txt_job_phone_middle As LimitTextBox
    Friend WithEvents txt_job_phone_bottom As LimitTextBox
    Friend WithEvents txt_job_direct_top As LimitTextBox
    Friend WithEvents txt_job_direct_middle As LimitTextBox
    Friend WithEvents txt_job_direct_bottom As LimitTextBox
    Friend WithEvents txt_job_fax_top As LimitTextBox
    Friend WithEvents txt_job_fax_middle As LimitTextBox
    Friend WithEvents txt_job_fax_bottom As LimitTextBox
    Friend WithEvents txt_name_kana As LimitTextBox
    Friend WithEvents txt_job_mail_bottom As LimitTextBox
    Friend WithEvents txt_job_mail_top As LimitTextBox
    Friend WithEvents Label46 As System.Windows.Forms.Label
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents pic_rogo As System.Windows.Forms.PictureBox
    Friend WithEvents cmb_attribute As System.Windows.Forms.ComboBox
    Friend WithEvents cmb_cus_rank As System.Windows.Forms.ComboBox
    Friend WithEvents lbl_attribute As System.Windows.Forms.Label
    Friend WithEvents lbl_rank As System.Windows.Forms.Label
    Friend WithEvents cmb_salesman As System.Windows.Forms.ComboBox
    Friend WithEvents Label47 As System.Windows.Forms.Label
    Friend WithEvents cmb_attribute1 As System.Windows.Forms.ComboBox
    Friend WithEvents lbl_attribute1 As System.Windows.Forms.Label
    Friend WithEvents cmb_attribute2 As System.Windows.Forms.ComboBox
    Friend WithEvents lbl_attribute2 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
End Class
