Partial Class frm_delivery
    Inherits System.Windows.Forms.Form

    'メモ: 以下のプロシージャは Windows フォーム デザイナーで必要です。
    'Windows フォーム デザイナーを使用して変更できます。  
    'コード エディターを使って変更しないでください。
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
        Me.cmb_salesman = New System.Windows.Forms.ComboBox
        Me.Label40 = New System.Windows.Forms.Label
        Me.cmb_receptionist = New System.Windows.Forms.ComboBox
        Me.Label38 = New System.Windows.Forms.Label
        Me.Label37 = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.btn_cancel = New System.Windows.Forms.Button
        Me.GroupBox2 = New System.Windows.Forms.GroupBox
        Me.lbl_order_expected_receipt_date_5 = New System.Windows.Forms.Label
        Me.lbl_order_expected_receipt_date_4 = New System.Windows.Forms.Label
        Me.lbl_order_expected_receipt_date_3 = New System.Windows.Forms.Label
        Me.lbl_order_expected_receipt_date_2 = New System.Windows.Forms.Label
        Me.lbl_order_expected_receipt_date_1 = New System.Windows.Forms.Label
        Me.lbl_order_expected_completion_date = New System.Windows.Forms.Label
        Me.lbl_construction_date = New System.Windows.Forms.Label
        Me.lbl_order_date = New System.Windows.Forms.Label
        Me.lbl_receipt_money_5 = New System.Windows.Forms.Label
        Me.lbl_receipt_money_4 = New System.Windows.Forms.Label
        Me.lbl_receipt_money_3 = New System.Windows.Forms.Label
        Me.lbl_receipt_money_2 = New System.Windows.Forms.Label
        Me.lbl_receipt_money_1 = New System.Windows.Forms.Label
        Me.lbl_order_gross_margin_rate = New System.Windows.Forms.Label
        Me.lbl_order_gross_margin_money = New System.Windows.Forms.Label
        Me.lbl_order_cost = New System.Windows.Forms.Label
        Me.lbl_last_order_money = New System.Windows.Forms.Label
        Me.Label29 = New System.Windows.Forms.Label
        Me.Label28 = New System.Windows.Forms.Label
        Me.Label27 = New System.Windows.Forms.Label
        Me.Label26 = New System.Windows.Forms.Label
        Me.Label23 = New System.Windows.Forms.Label
        Me.Label22 = New System.Windows.Forms.Label
        Me.Label21 = New System.Windows.Forms.Label
        Me.Label20 = New System.Windows.Forms.Label
        Me.Label19 = New System.Windows.Forms.Label
        Me.Label42 = New System.Windows.Forms.Label
        Me.Label33 = New System.Windows.Forms.Label
        Me.btn_order = New System.Windows.Forms.Button
        Me.txt_order_memo = New System.Windows.Forms.TextBox
        Me.Label10 = New System.Windows.Forms.Label
        Me.Label9 = New System.Windows.Forms.Label
        Me.Label7 = New System.Windows.Forms.Label
        Me.Label5 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.GroupBox4 = New System.Windows.Forms.GroupBox
        Me.cmb_delivery_month = New System.Windows.Forms.ComboBox
        Me.Label6 = New System.Windows.Forms.Label
        Me.Label8 = New System.Windows.Forms.Label
        Me.Label18 = New System.Windows.Forms.Label
        Me.cmb_delivery_day = New System.Windows.Forms.ComboBox
        Me.cmb_delivery_year = New System.Windows.Forms.ComboBox
        Me.txt_delivery_memo = New System.Windows.Forms.TextBox
        Me.Label41 = New System.Windows.Forms.Label
        Me.Label35 = New System.Windows.Forms.Label
        Me.btn_memo = New System.Windows.Forms.Button
        Me.cmb_accepted_month = New System.Windows.Forms.ComboBox
        Me.Label32 = New System.Windows.Forms.Label
        Me.Label39 = New System.Windows.Forms.Label
        Me.Label44 = New System.Windows.Forms.Label
        Me.cmb_accepted_day = New System.Windows.Forms.ComboBox
        Me.cmb_accepted_year = New System.Windows.Forms.ComboBox
        Me.btn_regist = New System.Windows.Forms.Button
        Me.Label12 = New System.Windows.Forms.Label
        Me.Label13 = New System.Windows.Forms.Label
        Me.Label14 = New System.Windows.Forms.Label
        Me.Label15 = New System.Windows.Forms.Label
        Me.Label16 = New System.Windows.Forms.Label
        Me.Label17 = New System.Windows.Forms.Label
        Me.Label24 = New System.Windows.Forms.Label
        Me.Label25 = New System.Windows.Forms.Label
        Me.Label11 = New System.Windows.Forms.Label
        Me.txt_estimate_memo = New System.Windows.Forms.TextBox
        Me.btn_estimate = New System.Windows.Forms.Button
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.lbl_estimator = New System.Windows.Forms.Label
        Me.lbl_estimate_date = New System.Windows.Forms.Label
        Me.lbl_order_expected_date = New System.Windows.Forms.Label
        Me.lbl_completion_expected_date = New System.Windows.Forms.Label
        Me.lbl_construction_name = New System.Windows.Forms.Label
        Me.lbl_estimate_gross_margin_rate = New System.Windows.Forms.Label
        Me.lbl_estimate_gross_margin = New System.Windows.Forms.Label
        Me.lbl_estimate_cost = New System.Windows.Forms.Label
        Me.lbl_estimate_money = New System.Windows.Forms.Label
        Me.Label30 = New System.Windows.Forms.Label
        Me.lbl_memo_on = New System.Windows.Forms.Label
        Me.btn_inquiry_view = New System.Windows.Forms.Button
        Me.GroupBox3 = New System.Windows.Forms.GroupBox
        Me.cmb_status = New System.Windows.Forms.ComboBox
        Me.GroupBox5 = New System.Windows.Forms.GroupBox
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
        Me.GroupBox6 = New System.Windows.Forms.GroupBox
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
        Me.GroupBox2.SuspendLayout()
        Me.GroupBox4.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox5.SuspendLayout()
        CType(Me.dg_appliance, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox6.SuspendLayout()
        CType(Me.dg_trader, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'cmb_salesman
        '
        Me.cmb_salesman.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmb_salesman.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cmb_salesman.Items.AddRange(New Object() {"担当者1", "担当者2", "担当者3", "担当者4", "担当者5", "担当者6", "担当者7", "担当者8", "担当者9", "担当者10", "担当者11", "担当者12"})
        Me.cmb_salesman.Location = New System.Drawing.Point(648, 3)
        Me.cmb_salesman.Name = "cmb_salesman"
        Me.cmb_salesman.Size = New System.Drawing.Size(149, 24)
        Me.cmb_salesman.TabIndex = 2
        '
        'Label40
        '
        Me.Label40.Location = New System.Drawing.Point(566, 3)
        Me.Label40.Name = "Label40"
        Me.Label40.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label40.Size = New System.Drawing.Size(82, 23)
        Me.Label40.TabIndex = 204
        Me.Label40.Text = "営業担当者："
        Me.Label40.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'cmb_receptionist
        '
        Me.cmb_receptionist.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmb_receptionist.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cmb_receptionist.Items.AddRange(New Object() {"担当者1", "担当者2", "担当者3", "担当者4", "担当者5", "担当者6", "担当者7", "担当者8", "担当者9", "担当者10", "担当者11", "担当者12"})
        Me.cmb_receptionist.Location = New System.Drawing.Point(403, 3)
        Me.cmb_receptionist.Name = "cmb_receptionist"
        Me.cmb_receptionist.Size = New System.Drawing.Size(149, 24)
        Me.cmb_receptionist.TabIndex = 1
        '
        'Label38
        '
        Me.Label38.Location = New System.Drawing.Point(522, 36)
        Me.Label38.Name = "Label38"
        Me.Label38.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label38.Size = New System.Drawing.Size(59, 23)
        Me.Label38.TabIndex = 202
        Me.Label38.Text = "受付日："
        Me.Label38.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label37
        '
        Me.Label37.Location = New System.Drawing.Point(321, 3)
        Me.Label37.Name = "Label37"
        Me.Label37.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label37.Size = New System.Drawing.Size(82, 23)
        Me.Label37.TabIndex = 201
        Me.Label37.Text = "受付担当者："
        Me.Label37.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("MS UI Gothic", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label1.Location = New System.Drawing.Point(13, 3)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(114, 21)
        Me.Label1.TabIndex = 200
        Me.Label1.Text = "引渡し情報"
        '
        'btn_cancel
        '
        Me.btn_cancel.BackColor = System.Drawing.Color.Gainsboro
        Me.btn_cancel.Location = New System.Drawing.Point(444, 672)
        Me.btn_cancel.Name = "btn_cancel"
        Me.btn_cancel.Size = New System.Drawing.Size(112, 37)
        Me.btn_cancel.TabIndex = 15
        Me.btn_cancel.Text = "閉じる"
        Me.btn_cancel.UseVisualStyleBackColor = False
        '
        'GroupBox2
        '
        Me.GroupBox2.BackColor = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(170, Byte), Integer), CType(CType(150, Byte), Integer))
        Me.GroupBox2.Controls.Add(Me.lbl_order_expected_receipt_date_5)
        Me.GroupBox2.Controls.Add(Me.lbl_order_expected_receipt_date_4)
        Me.GroupBox2.Controls.Add(Me.lbl_order_expected_receipt_date_3)
        Me.GroupBox2.Controls.Add(Me.lbl_order_expected_receipt_date_2)
        Me.GroupBox2.Controls.Add(Me.lbl_order_expected_receipt_date_1)
        Me.GroupBox2.Controls.Add(Me.lbl_order_expected_completion_date)
        Me.GroupBox2.Controls.Add(Me.lbl_construction_date)
        Me.GroupBox2.Controls.Add(Me.lbl_order_date)
        Me.GroupBox2.Controls.Add(Me.lbl_receipt_money_5)
        Me.GroupBox2.Controls.Add(Me.lbl_receipt_money_4)
        Me.GroupBox2.Controls.Add(Me.lbl_receipt_money_3)
        Me.GroupBox2.Controls.Add(Me.lbl_receipt_money_2)
        Me.GroupBox2.Controls.Add(Me.lbl_receipt_money_1)
        Me.GroupBox2.Controls.Add(Me.lbl_order_gross_margin_rate)
        Me.GroupBox2.Controls.Add(Me.lbl_order_gross_margin_money)
        Me.GroupBox2.Controls.Add(Me.lbl_order_cost)
        Me.GroupBox2.Controls.Add(Me.lbl_last_order_money)
        Me.GroupBox2.Controls.Add(Me.Label29)
        Me.GroupBox2.Controls.Add(Me.Label28)
        Me.GroupBox2.Controls.Add(Me.Label27)
        Me.GroupBox2.Controls.Add(Me.Label26)
        Me.GroupBox2.Controls.Add(Me.Label23)
        Me.GroupBox2.Controls.Add(Me.Label22)
        Me.GroupBox2.Controls.Add(Me.Label21)
        Me.GroupBox2.Controls.Add(Me.Label20)
        Me.GroupBox2.Controls.Add(Me.Label19)
        Me.GroupBox2.Controls.Add(Me.Label42)
        Me.GroupBox2.Controls.Add(Me.Label33)
        Me.GroupBox2.Controls.Add(Me.btn_order)
        Me.GroupBox2.Controls.Add(Me.txt_order_memo)
        Me.GroupBox2.Controls.Add(Me.Label10)
        Me.GroupBox2.Controls.Add(Me.Label9)
        Me.GroupBox2.Controls.Add(Me.Label7)
        Me.GroupBox2.Controls.Add(Me.Label5)
        Me.GroupBox2.Controls.Add(Me.Label4)
        Me.GroupBox2.Controls.Add(Me.Label3)
        Me.GroupBox2.Controls.Add(Me.Label2)
        Me.GroupBox2.Location = New System.Drawing.Point(19, 184)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(783, 198)
        Me.GroupBox2.TabIndex = 7
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "受注情報"
        '
        'lbl_order_expected_receipt_date_5
        '
        Me.lbl_order_expected_receipt_date_5.BackColor = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(170, Byte), Integer), CType(CType(150, Byte), Integer))
        Me.lbl_order_expected_receipt_date_5.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lbl_order_expected_receipt_date_5.Location = New System.Drawing.Point(112, 171)
        Me.lbl_order_expected_receipt_date_5.Name = "lbl_order_expected_receipt_date_5"
        Me.lbl_order_expected_receipt_date_5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbl_order_expected_receipt_date_5.Size = New System.Drawing.Size(71, 20)
        Me.lbl_order_expected_receipt_date_5.TabIndex = 304
        Me.lbl_order_expected_receipt_date_5.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbl_order_expected_receipt_date_4
        '
        Me.lbl_order_expected_receipt_date_4.BackColor = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(170, Byte), Integer), CType(CType(150, Byte), Integer))
        Me.lbl_order_expected_receipt_date_4.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lbl_order_expected_receipt_date_4.Location = New System.Drawing.Point(112, 151)
        Me.lbl_order_expected_receipt_date_4.Name = "lbl_order_expected_receipt_date_4"
        Me.lbl_order_expected_receipt_date_4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbl_order_expected_receipt_date_4.Size = New System.Drawing.Size(71, 20)
        Me.lbl_order_expected_receipt_date_4.TabIndex = 303
        Me.lbl_order_expected_receipt_date_4.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbl_order_expected_receipt_date_3
        '
        Me.lbl_order_expected_receipt_date_3.BackColor = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(170, Byte), Integer), CType(CType(150, Byte), Integer))
        Me.lbl_order_expected_receipt_date_3.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lbl_order_expected_receipt_date_3.Location = New System.Drawing.Point(112, 131)
        Me.lbl_order_expected_receipt_date_3.Name = "lbl_order_expected_receipt_date_3"
        Me.lbl_order_expected_receipt_date_3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbl_order_expected_receipt_date_3.Size = New System.Drawing.Size(71, 20)
        Me.lbl_order_expected_receipt_date_3.TabIndex = 302
        Me.lbl_order_expected_receipt_date_3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbl_order_expected_receipt_date_2
        '
        Me.lbl_order_expected_receipt_date_2.BackColor = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(170, Byte), Integer), CType(CType(150, Byte), Integer))
        Me.lbl_order_expected_receipt_date_2.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lbl_order_expected_receipt_date_2.Location = New System.Drawing.Point(112, 111)
        Me.lbl_order_expected_receipt_date_2.Name = "lbl_order_expected_receipt_date_2"
        Me.lbl_order_expected_receipt_date_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbl_order_expected_receipt_date_2.Size = New System.Drawing.Size(71, 20)
        Me.lbl_order_expected_receipt_date_2.TabIndex = 301
        Me.lbl_order_expected_receipt_date_2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbl_order_expected_receipt_date_1
        '
        Me.lbl_order_expected_receipt_date_1.BackColor = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(170, Byte), Integer), CType(CType(150, Byte), Integer))
        Me.lbl_order_expected_receipt_date_1.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lbl_order_expected_receipt_date_1.Location = New System.Drawing.Point(112, 91)
        Me.lbl_order_expected_receipt_date_1.Name = "lbl_order_expected_receipt_date_1"
        Me.lbl_order_expected_receipt_date_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbl_order_expected_receipt_date_1.Size = New System.Drawing.Size(71, 20)
        Me.lbl_order_expected_receipt_date_1.TabIndex = 300
        Me.lbl_order_expected_receipt_date_1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbl_order_expected_completion_date
        '
        Me.lbl_order_expected_completion_date.BackColor = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(170, Byte), Integer), CType(CType(150, Byte), Integer))
        Me.lbl_order_expected_completion_date.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lbl_order_expected_completion_date.Location = New System.Drawing.Point(112, 51)
        Me.lbl_order_expected_completion_date.Name = "lbl_order_expected_completion_date"
        Me.lbl_order_expected_completion_date.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbl_order_expected_completion_date.Size = New System.Drawing.Size(80, 20)
        Me.lbl_order_expected_completion_date.TabIndex = 299
        Me.lbl_order_expected_completion_date.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbl_construction_date
        '
        Me.lbl_construction_date.BackColor = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(170, Byte), Integer), CType(CType(150, Byte), Integer))
        Me.lbl_construction_date.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lbl_construction_date.Location = New System.Drawing.Point(112, 31)
        Me.lbl_construction_date.Name = "lbl_construction_date"
        Me.lbl_construction_date.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbl_construction_date.Size = New System.Drawing.Size(80, 20)
        Me.lbl_construction_date.TabIndex = 298
        Me.lbl_construction_date.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbl_order_date
        '
        Me.lbl_order_date.BackColor = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(170, Byte), Integer), CType(CType(150, Byte), Integer))
        Me.lbl_order_date.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lbl_order_date.Location = New System.Drawing.Point(112, 11)
        Me.lbl_order_date.Name = "lbl_order_date"
        Me.lbl_order_date.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbl_order_date.Size = New System.Drawing.Size(80, 20)
        Me.lbl_order_date.TabIndex = 297
        Me.lbl_order_date.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbl_receipt_money_5
        '
        Me.lbl_receipt_money_5.BackColor = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(170, Byte), Integer), CType(CType(150, Byte), Integer))
        Me.lbl_receipt_money_5.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lbl_receipt_money_5.Location = New System.Drawing.Point(296, 171)
        Me.lbl_receipt_money_5.Name = "lbl_receipt_money_5"
        Me.lbl_receipt_money_5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbl_receipt_money_5.Size = New System.Drawing.Size(71, 20)
        Me.lbl_receipt_money_5.TabIndex = 296
        Me.lbl_receipt_money_5.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lbl_receipt_money_4
        '
        Me.lbl_receipt_money_4.BackColor = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(170, Byte), Integer), CType(CType(150, Byte), Integer))
        Me.lbl_receipt_money_4.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lbl_receipt_money_4.Location = New System.Drawing.Point(296, 151)
        Me.lbl_receipt_money_4.Name = "lbl_receipt_money_4"
        Me.lbl_receipt_money_4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbl_receipt_money_4.Size = New System.Drawing.Size(71, 20)
        Me.lbl_receipt_money_4.TabIndex = 295
        Me.lbl_receipt_money_4.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lbl_receipt_money_3
        '
        Me.lbl_receipt_money_3.BackColor = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(170, Byte), Integer), CType(CType(150, Byte), Integer))
        Me.lbl_receipt_money_3.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lbl_receipt_money_3.Location = New System.Drawing.Point(296, 131)
        Me.lbl_receipt_money_3.Name = "lbl_receipt_money_3"
        Me.lbl_receipt_money_3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbl_receipt_money_3.Size = New System.Drawing.Size(71, 20)
        Me.lbl_receipt_money_3.TabIndex = 294
        Me.lbl_receipt_money_3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lbl_receipt_money_2
        '
        Me.lbl_receipt_money_2.BackColor = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(170, Byte), Integer), CType(CType(150, Byte), Integer))
        Me.lbl_receipt_money_2.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lbl_receipt_money_2.Location = New System.Drawing.Point(296, 111)
        Me.lbl_receipt_money_2.Name = "lbl_receipt_money_2"
        Me.lbl_receipt_money_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbl_receipt_money_2.Size = New System.Drawing.Size(71, 20)
        Me.lbl_receipt_money_2.TabIndex = 293
        Me.lbl_receipt_money_2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lbl_receipt_money_1
        '
        Me.lbl_receipt_money_1.BackColor = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(170, Byte), Integer), CType(CType(150, Byte), Integer))
        Me.lbl_receipt_money_1.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lbl_receipt_money_1.Location = New System.Drawing.Point(296, 91)
        Me.lbl_receipt_money_1.Name = "lbl_receipt_money_1"
        Me.lbl_receipt_money_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbl_receipt_money_1.Size = New System.Drawing.Size(71, 20)
        Me.lbl_receipt_money_1.TabIndex = 292
        Me.lbl_receipt_money_1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lbl_order_gross_margin_rate
        '
        Me.lbl_order_gross_margin_rate.BackColor = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(170, Byte), Integer), CType(CType(150, Byte), Integer))
        Me.lbl_order_gross_margin_rate.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lbl_order_gross_margin_rate.Location = New System.Drawing.Point(296, 71)
        Me.lbl_order_gross_margin_rate.Name = "lbl_order_gross_margin_rate"
        Me.lbl_order_gross_margin_rate.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbl_order_gross_margin_rate.Size = New System.Drawing.Size(71, 20)
        Me.lbl_order_gross_margin_rate.TabIndex = 291
        Me.lbl_order_gross_margin_rate.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lbl_order_gross_margin_money
        '
        Me.lbl_order_gross_margin_money.BackColor = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(170, Byte), Integer), CType(CType(150, Byte), Integer))
        Me.lbl_order_gross_margin_money.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lbl_order_gross_margin_money.Location = New System.Drawing.Point(296, 51)
        Me.lbl_order_gross_margin_money.Name = "lbl_order_gross_margin_money"
        Me.lbl_order_gross_margin_money.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbl_order_gross_margin_money.Size = New System.Drawing.Size(71, 20)
        Me.lbl_order_gross_margin_money.TabIndex = 290
        Me.lbl_order_gross_margin_money.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lbl_order_cost
        '
        Me.lbl_order_cost.BackColor = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(170, Byte), Integer), CType(CType(150, Byte), Integer))
        Me.lbl_order_cost.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lbl_order_cost.Location = New System.Drawing.Point(296, 31)
        Me.lbl_order_cost.Name = "lbl_order_cost"
        Me.lbl_order_cost.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbl_order_cost.Size = New System.Drawing.Size(71, 20)
        Me.lbl_order_cost.TabIndex = 289
        Me.lbl_order_cost.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lbl_last_order_money
        '
        Me.lbl_last_order_money.BackColor = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(170, Byte), Integer), CType(CType(150, Byte), Integer))
        Me.lbl_last_order_money.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lbl_last_order_money.Location = New System.Drawing.Point(296, 11)
        Me.lbl_last_order_money.Name = "lbl_last_order_money"
        Me.lbl_last_order_money.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbl_last_order_money.Size = New System.Drawing.Size(71, 20)
        Me.lbl_last_order_money.TabIndex = 288
        Me.lbl_last_order_money.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label29
        '
        Me.Label29.Location = New System.Drawing.Point(198, 171)
        Me.Label29.Name = "Label29"
        Me.Label29.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label29.Size = New System.Drawing.Size(92, 20)
        Me.Label29.TabIndex = 268
        Me.Label29.Text = "入金額5："
        Me.Label29.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label28
        '
        Me.Label28.Location = New System.Drawing.Point(198, 151)
        Me.Label28.Name = "Label28"
        Me.Label28.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label28.Size = New System.Drawing.Size(92, 20)
        Me.Label28.TabIndex = 267
        Me.Label28.Text = "入金額4："
        Me.Label28.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label27
        '
        Me.Label27.Location = New System.Drawing.Point(198, 131)
        Me.Label27.Name = "Label27"
        Me.Label27.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label27.Size = New System.Drawing.Size(92, 20)
        Me.Label27.TabIndex = 266
        Me.Label27.Text = "入金額3："
        Me.Label27.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label26
        '
        Me.Label26.Location = New System.Drawing.Point(198, 111)
        Me.Label26.Name = "Label26"
        Me.Label26.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label26.Size = New System.Drawing.Size(92, 20)
        Me.Label26.TabIndex = 265
        Me.Label26.Text = "入金額2："
        Me.Label26.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label23
        '
        Me.Label23.Location = New System.Drawing.Point(198, 91)
        Me.Label23.Name = "Label23"
        Me.Label23.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label23.Size = New System.Drawing.Size(92, 20)
        Me.Label23.TabIndex = 264
        Me.Label23.Text = "入金額1："
        Me.Label23.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label22
        '
        Me.Label22.Location = New System.Drawing.Point(9, 171)
        Me.Label22.Name = "Label22"
        Me.Label22.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label22.Size = New System.Drawing.Size(97, 20)
        Me.Label22.TabIndex = 259
        Me.Label22.Text = "入金予定日5："
        Me.Label22.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label21
        '
        Me.Label21.Location = New System.Drawing.Point(9, 151)
        Me.Label21.Name = "Label21"
        Me.Label21.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label21.Size = New System.Drawing.Size(97, 20)
        Me.Label21.TabIndex = 258
        Me.Label21.Text = "入金予定日4："
        Me.Label21.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label20
        '
        Me.Label20.Location = New System.Drawing.Point(9, 131)
        Me.Label20.Name = "Label20"
        Me.Label20.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label20.Size = New System.Drawing.Size(97, 20)
        Me.Label20.TabIndex = 257
        Me.Label20.Text = "入金予定日3："
        Me.Label20.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label19
        '
        Me.Label19.Location = New System.Drawing.Point(9, 111)
        Me.Label19.Name = "Label19"
        Me.Label19.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label19.Size = New System.Drawing.Size(97, 20)
        Me.Label19.TabIndex = 256
        Me.Label19.Text = "入金予定日2："
        Me.Label19.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label42
        '
        Me.Label42.Location = New System.Drawing.Point(53, 11)
        Me.Label42.Name = "Label42"
        Me.Label42.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label42.Size = New System.Drawing.Size(53, 20)
        Me.Label42.TabIndex = 254
        Me.Label42.Text = "受注日："
        Me.Label42.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label33
        '
        Me.Label33.Location = New System.Drawing.Point(228, 71)
        Me.Label33.Name = "Label33"
        Me.Label33.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label33.Size = New System.Drawing.Size(62, 20)
        Me.Label33.TabIndex = 252
        Me.Label33.Text = "粗利率："
        Me.Label33.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'btn_order
        '
        Me.btn_order.BackColor = System.Drawing.Color.Gainsboro
        Me.btn_order.Location = New System.Drawing.Point(651, 24)
        Me.btn_order.Name = "btn_order"
        Me.btn_order.Size = New System.Drawing.Size(117, 34)
        Me.btn_order.TabIndex = 7
        Me.btn_order.Text = "受注情報登録"
        Me.btn_order.UseVisualStyleBackColor = False
        '
        'txt_order_memo
        '
        Me.txt_order_memo.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt_order_memo.Location = New System.Drawing.Point(434, 82)
        Me.txt_order_memo.Multiline = True
        Me.txt_order_memo.Name = "txt_order_memo"
        Me.txt_order_memo.ReadOnly = True
        Me.txt_order_memo.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txt_order_memo.Size = New System.Drawing.Size(334, 80)
        Me.txt_order_memo.TabIndex = 246
        '
        'Label10
        '
        Me.Label10.Location = New System.Drawing.Point(389, 82)
        Me.Label10.Name = "Label10"
        Me.Label10.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label10.Size = New System.Drawing.Size(35, 20)
        Me.Label10.TabIndex = 245
        Me.Label10.Text = "メモ："
        Me.Label10.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label9
        '
        Me.Label9.Location = New System.Drawing.Point(9, 91)
        Me.Label9.Name = "Label9"
        Me.Label9.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label9.Size = New System.Drawing.Size(97, 20)
        Me.Label9.TabIndex = 243
        Me.Label9.Text = "入金予定日1："
        Me.Label9.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label7
        '
        Me.Label7.Location = New System.Drawing.Point(10, 51)
        Me.Label7.Name = "Label7"
        Me.Label7.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label7.Size = New System.Drawing.Size(97, 20)
        Me.Label7.TabIndex = 241
        Me.Label7.Text = "工事完了予定日："
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label5
        '
        Me.Label5.Location = New System.Drawing.Point(198, 51)
        Me.Label5.Name = "Label5"
        Me.Label5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label5.Size = New System.Drawing.Size(92, 20)
        Me.Label5.TabIndex = 229
        Me.Label5.Text = "粗利額："
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label4
        '
        Me.Label4.Location = New System.Drawing.Point(198, 31)
        Me.Label4.Name = "Label4"
        Me.Label4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label4.Size = New System.Drawing.Size(92, 20)
        Me.Label4.TabIndex = 228
        Me.Label4.Text = "原価："
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label3
        '
        Me.Label3.Location = New System.Drawing.Point(198, 11)
        Me.Label3.Name = "Label3"
        Me.Label3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label3.Size = New System.Drawing.Size(92, 20)
        Me.Label3.TabIndex = 227
        Me.Label3.Text = "最終受注金額："
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(10, 31)
        Me.Label2.Name = "Label2"
        Me.Label2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label2.Size = New System.Drawing.Size(97, 20)
        Me.Label2.TabIndex = 226
        Me.Label2.Text = "着工日："
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'GroupBox4
        '
        Me.GroupBox4.BackColor = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(170, Byte), Integer), CType(CType(150, Byte), Integer))
        Me.GroupBox4.Controls.Add(Me.cmb_delivery_month)
        Me.GroupBox4.Controls.Add(Me.Label6)
        Me.GroupBox4.Controls.Add(Me.Label8)
        Me.GroupBox4.Controls.Add(Me.Label18)
        Me.GroupBox4.Controls.Add(Me.cmb_delivery_day)
        Me.GroupBox4.Controls.Add(Me.cmb_delivery_year)
        Me.GroupBox4.Controls.Add(Me.txt_delivery_memo)
        Me.GroupBox4.Controls.Add(Me.Label41)
        Me.GroupBox4.Controls.Add(Me.Label35)
        Me.GroupBox4.Location = New System.Drawing.Point(18, 593)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(783, 73)
        Me.GroupBox4.TabIndex = 8
        Me.GroupBox4.TabStop = False
        Me.GroupBox4.Text = "引渡し情報"
        '
        'cmb_delivery_month
        '
        Me.cmb_delivery_month.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmb_delivery_month.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cmb_delivery_month.Items.AddRange(New Object() {"01", "02", "03", "04", "05", "06", "07", "08", "09", "10", "11", "12"})
        Me.cmb_delivery_month.Location = New System.Drawing.Point(199, 14)
        Me.cmb_delivery_month.Name = "cmb_delivery_month"
        Me.cmb_delivery_month.Size = New System.Drawing.Size(45, 24)
        Me.cmb_delivery_month.TabIndex = 9
        '
        'Label6
        '
        Me.Label6.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label6.Location = New System.Drawing.Point(307, 13)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(22, 23)
        Me.Label6.TabIndex = 286
        Me.Label6.Text = "日"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label8
        '
        Me.Label8.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label8.Location = New System.Drawing.Point(245, 13)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(22, 23)
        Me.Label8.TabIndex = 285
        Me.Label8.Text = "月"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label18
        '
        Me.Label18.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label18.Location = New System.Drawing.Point(177, 13)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(22, 23)
        Me.Label18.TabIndex = 284
        Me.Label18.Text = "年"
        Me.Label18.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'cmb_delivery_day
        '
        Me.cmb_delivery_day.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmb_delivery_day.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cmb_delivery_day.Items.AddRange(New Object() {"01", "02", "03", "04", "05", "06", "07", "08", "09", "10", "11", "12", "13", "14", "15", "16", "17", "18", "19", "20", "21", "22", "23", "24", "25", "26", "27", "28", "29", "30", "31"})
        Me.cmb_delivery_day.Location = New System.Drawing.Point(267, 13)
        Me.cmb_delivery_day.Name = "cmb_delivery_day"
        Me.cmb_delivery_day.Size = New System.Drawing.Size(39, 24)
        Me.cmb_delivery_day.TabIndex = 10
        '
        'cmb_delivery_year
        '
        Me.cmb_delivery_year.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmb_delivery_year.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cmb_delivery_year.Location = New System.Drawing.Point(113, 13)
        Me.cmb_delivery_year.Name = "cmb_delivery_year"
        Me.cmb_delivery_year.Size = New System.Drawing.Size(63, 24)
        Me.cmb_delivery_year.TabIndex = 8
        '
        'txt_delivery_memo
        '
        Me.txt_delivery_memo.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt_delivery_memo.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.txt_delivery_memo.Location = New System.Drawing.Point(393, 13)
        Me.txt_delivery_memo.MaxLength = 200
        Me.txt_delivery_memo.Multiline = True
        Me.txt_delivery_memo.Name = "txt_delivery_memo"
        Me.txt_delivery_memo.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txt_delivery_memo.Size = New System.Drawing.Size(376, 54)
        Me.txt_delivery_memo.TabIndex = 11
        '
        'Label41
        '
        Me.Label41.Location = New System.Drawing.Point(348, 12)
        Me.Label41.Name = "Label41"
        Me.Label41.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label41.Size = New System.Drawing.Size(41, 23)
        Me.Label41.TabIndex = 246
        Me.Label41.Text = "メモ："
        Me.Label41.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label35
        '
        Me.Label35.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label35.ForeColor = System.Drawing.Color.Blue
        Me.Label35.Location = New System.Drawing.Point(12, 15)
        Me.Label35.Name = "Label35"
        Me.Label35.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label35.Size = New System.Drawing.Size(97, 23)
        Me.Label35.TabIndex = 244
        Me.Label35.Text = "引渡完了日："
        Me.Label35.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'btn_memo
        '
        Me.btn_memo.BackColor = System.Drawing.Color.Gainsboro
        Me.btn_memo.Location = New System.Drawing.Point(134, 30)
        Me.btn_memo.Name = "btn_memo"
        Me.btn_memo.Size = New System.Drawing.Size(112, 30)
        Me.btn_memo.TabIndex = 9
        Me.btn_memo.Text = "商談メモ登録・表示"
        Me.btn_memo.UseVisualStyleBackColor = False
        '
        'cmb_accepted_month
        '
        Me.cmb_accepted_month.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmb_accepted_month.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cmb_accepted_month.Items.AddRange(New Object() {"01", "02", "03", "04", "05", "06", "07", "08", "09", "10", "11", "12"})
        Me.cmb_accepted_month.Location = New System.Drawing.Point(667, 35)
        Me.cmb_accepted_month.Name = "cmb_accepted_month"
        Me.cmb_accepted_month.Size = New System.Drawing.Size(45, 24)
        Me.cmb_accepted_month.TabIndex = 4
        '
        'Label32
        '
        Me.Label32.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label32.Location = New System.Drawing.Point(773, 35)
        Me.Label32.Name = "Label32"
        Me.Label32.Size = New System.Drawing.Size(22, 23)
        Me.Label32.TabIndex = 280
        Me.Label32.Text = "日"
        Me.Label32.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label39
        '
        Me.Label39.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label39.Location = New System.Drawing.Point(712, 35)
        Me.Label39.Name = "Label39"
        Me.Label39.Size = New System.Drawing.Size(22, 23)
        Me.Label39.TabIndex = 279
        Me.Label39.Text = "月"
        Me.Label39.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label44
        '
        Me.Label44.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label44.Location = New System.Drawing.Point(644, 35)
        Me.Label44.Name = "Label44"
        Me.Label44.Size = New System.Drawing.Size(22, 23)
        Me.Label44.TabIndex = 278
        Me.Label44.Text = "年"
        Me.Label44.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'cmb_accepted_day
        '
        Me.cmb_accepted_day.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmb_accepted_day.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cmb_accepted_day.Items.AddRange(New Object() {"01", "02", "03", "04", "05", "06", "07", "08", "09", "10", "11", "12", "13", "14", "15", "16", "17", "18", "19", "20", "21", "22", "23", "24", "25", "26", "27", "28", "29", "30", "31"})
        Me.cmb_accepted_day.Location = New System.Drawing.Point(734, 35)
        Me.cmb_accepted_day.Name = "cmb_accepted_day"
        Me.cmb_accepted_day.Size = New System.Drawing.Size(39, 24)
        Me.cmb_accepted_day.TabIndex = 5
        '
        'cmb_accepted_year
        '
        Me.cmb_accepted_year.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmb_accepted_year.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cmb_accepted_year.Location = New System.Drawing.Point(580, 35)
        Me.cmb_accepted_year.Name = "cmb_accepted_year"
        Me.cmb_accepted_year.Size = New System.Drawing.Size(63, 24)
        Me.cmb_accepted_year.TabIndex = 3
        '
        'btn_regist
        '
        Me.btn_regist.BackColor = System.Drawing.Color.Gainsboro
        Me.btn_regist.Location = New System.Drawing.Point(254, 672)
        Me.btn_regist.Name = "btn_regist"
        Me.btn_regist.Size = New System.Drawing.Size(112, 37)
        Me.btn_regist.TabIndex = 14
        Me.btn_regist.Text = "登録"
        Me.btn_regist.UseVisualStyleBackColor = False
        '
        'Label12
        '
        Me.Label12.Location = New System.Drawing.Point(11, 51)
        Me.Label12.Name = "Label12"
        Me.Label12.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label12.Size = New System.Drawing.Size(97, 20)
        Me.Label12.TabIndex = 225
        Me.Label12.Text = "見積日："
        Me.Label12.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label13
        '
        Me.Label13.Location = New System.Drawing.Point(11, 31)
        Me.Label13.Name = "Label13"
        Me.Label13.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label13.Size = New System.Drawing.Size(97, 20)
        Me.Label13.TabIndex = 226
        Me.Label13.Text = "見積担当者："
        Me.Label13.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label14
        '
        Me.Label14.Location = New System.Drawing.Point(212, 31)
        Me.Label14.Name = "Label14"
        Me.Label14.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label14.Size = New System.Drawing.Size(79, 20)
        Me.Label14.TabIndex = 227
        Me.Label14.Text = "見積金額："
        Me.Label14.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label15
        '
        Me.Label15.Location = New System.Drawing.Point(212, 51)
        Me.Label15.Name = "Label15"
        Me.Label15.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label15.Size = New System.Drawing.Size(79, 20)
        Me.Label15.TabIndex = 228
        Me.Label15.Text = "原価："
        Me.Label15.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label16
        '
        Me.Label16.Location = New System.Drawing.Point(212, 71)
        Me.Label16.Name = "Label16"
        Me.Label16.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label16.Size = New System.Drawing.Size(79, 20)
        Me.Label16.TabIndex = 229
        Me.Label16.Text = "粗利額："
        Me.Label16.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label17
        '
        Me.Label17.Location = New System.Drawing.Point(212, 91)
        Me.Label17.Name = "Label17"
        Me.Label17.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label17.Size = New System.Drawing.Size(79, 20)
        Me.Label17.TabIndex = 230
        Me.Label17.Text = "粗利率："
        Me.Label17.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label24
        '
        Me.Label24.Location = New System.Drawing.Point(11, 71)
        Me.Label24.Name = "Label24"
        Me.Label24.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label24.Size = New System.Drawing.Size(97, 20)
        Me.Label24.TabIndex = 237
        Me.Label24.Text = "受注予定日："
        Me.Label24.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label25
        '
        Me.Label25.Location = New System.Drawing.Point(11, 91)
        Me.Label25.Name = "Label25"
        Me.Label25.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label25.Size = New System.Drawing.Size(97, 20)
        Me.Label25.TabIndex = 238
        Me.Label25.Text = "工事完了予定日："
        Me.Label25.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label11
        '
        Me.Label11.Location = New System.Drawing.Point(387, 47)
        Me.Label11.Name = "Label11"
        Me.Label11.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label11.Size = New System.Drawing.Size(37, 20)
        Me.Label11.TabIndex = 246
        Me.Label11.Text = "メモ："
        Me.Label11.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txt_estimate_memo
        '
        Me.txt_estimate_memo.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt_estimate_memo.Location = New System.Drawing.Point(435, 49)
        Me.txt_estimate_memo.Multiline = True
        Me.txt_estimate_memo.Name = "txt_estimate_memo"
        Me.txt_estimate_memo.ReadOnly = True
        Me.txt_estimate_memo.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txt_estimate_memo.Size = New System.Drawing.Size(333, 62)
        Me.txt_estimate_memo.TabIndex = 247
        '
        'btn_estimate
        '
        Me.btn_estimate.BackColor = System.Drawing.Color.Gainsboro
        Me.btn_estimate.Location = New System.Drawing.Point(650, 11)
        Me.btn_estimate.Name = "btn_estimate"
        Me.btn_estimate.Size = New System.Drawing.Size(117, 32)
        Me.btn_estimate.TabIndex = 6
        Me.btn_estimate.Text = "見積情報登録"
        Me.btn_estimate.UseVisualStyleBackColor = False
        '
        'GroupBox1
        '
        Me.GroupBox1.BackColor = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(170, Byte), Integer), CType(CType(150, Byte), Integer))
        Me.GroupBox1.Controls.Add(Me.lbl_estimator)
        Me.GroupBox1.Controls.Add(Me.lbl_estimate_date)
        Me.GroupBox1.Controls.Add(Me.lbl_order_expected_date)
        Me.GroupBox1.Controls.Add(Me.lbl_completion_expected_date)
        Me.GroupBox1.Controls.Add(Me.lbl_construction_name)
        Me.GroupBox1.Controls.Add(Me.lbl_estimate_gross_margin_rate)
        Me.GroupBox1.Controls.Add(Me.lbl_estimate_gross_margin)
        Me.GroupBox1.Controls.Add(Me.lbl_estimate_cost)
        Me.GroupBox1.Controls.Add(Me.lbl_estimate_money)
        Me.GroupBox1.Controls.Add(Me.Label30)
        Me.GroupBox1.Controls.Add(Me.btn_estimate)
        Me.GroupBox1.Controls.Add(Me.txt_estimate_memo)
        Me.GroupBox1.Controls.Add(Me.Label11)
        Me.GroupBox1.Controls.Add(Me.Label25)
        Me.GroupBox1.Controls.Add(Me.Label24)
        Me.GroupBox1.Controls.Add(Me.Label17)
        Me.GroupBox1.Controls.Add(Me.Label16)
        Me.GroupBox1.Controls.Add(Me.Label15)
        Me.GroupBox1.Controls.Add(Me.Label14)
        Me.GroupBox1.Controls.Add(Me.Label13)
        Me.GroupBox1.Controls.Add(Me.Label12)
        Me.GroupBox1.Location = New System.Drawing.Point(19, 64)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(782, 119)
        Me.GroupBox1.TabIndex = 6
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "見積情報"
        '
        'lbl_estimator
        '
        Me.lbl_estimator.BackColor = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(170, Byte), Integer), CType(CType(150, Byte), Integer))
        Me.lbl_estimator.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lbl_estimator.Location = New System.Drawing.Point(113, 31)
        Me.lbl_estimator.Name = "lbl_estimator"
        Me.lbl_estimator.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbl_estimator.Size = New System.Drawing.Size(112, 20)
        Me.lbl_estimator.TabIndex = 288
        Me.lbl_estimator.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbl_estimate_date
        '
        Me.lbl_estimate_date.BackColor = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(170, Byte), Integer), CType(CType(150, Byte), Integer))
        Me.lbl_estimate_date.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lbl_estimate_date.Location = New System.Drawing.Point(113, 51)
        Me.lbl_estimate_date.Name = "lbl_estimate_date"
        Me.lbl_estimate_date.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbl_estimate_date.Size = New System.Drawing.Size(71, 20)
        Me.lbl_estimate_date.TabIndex = 288
        Me.lbl_estimate_date.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbl_order_expected_date
        '
        Me.lbl_order_expected_date.BackColor = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(170, Byte), Integer), CType(CType(150, Byte), Integer))
        Me.lbl_order_expected_date.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lbl_order_expected_date.Location = New System.Drawing.Point(113, 71)
        Me.lbl_order_expected_date.Name = "lbl_order_expected_date"
        Me.lbl_order_expected_date.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbl_order_expected_date.Size = New System.Drawing.Size(71, 20)
        Me.lbl_order_expected_date.TabIndex = 288
        Me.lbl_order_expected_date.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbl_completion_expected_date
        '
        Me.lbl_completion_expected_date.BackColor = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(170, Byte), Integer), CType(CType(150, Byte), Integer))
        Me.lbl_completion_expected_date.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lbl_completion_expected_date.Location = New System.Drawing.Point(113, 91)
        Me.lbl_completion_expected_date.Name = "lbl_completion_expected_date"
        Me.lbl_completion_expected_date.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbl_completion_expected_date.Size = New System.Drawing.Size(71, 20)
        Me.lbl_completion_expected_date.TabIndex = 288
        Me.lbl_completion_expected_date.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbl_construction_name
        '
        Me.lbl_construction_name.BackColor = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(170, Byte), Integer), CType(CType(150, Byte), Integer))
        Me.lbl_construction_name.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lbl_construction_name.Location = New System.Drawing.Point(113, 11)
        Me.lbl_construction_name.Name = "lbl_construction_name"
        Me.lbl_construction_name.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbl_construction_name.Size = New System.Drawing.Size(449, 20)
        Me.lbl_construction_name.TabIndex = 285
        Me.lbl_construction_name.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbl_estimate_gross_margin_rate
        '
        Me.lbl_estimate_gross_margin_rate.BackColor = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(170, Byte), Integer), CType(CType(150, Byte), Integer))
        Me.lbl_estimate_gross_margin_rate.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lbl_estimate_gross_margin_rate.Location = New System.Drawing.Point(297, 91)
        Me.lbl_estimate_gross_margin_rate.Name = "lbl_estimate_gross_margin_rate"
        Me.lbl_estimate_gross_margin_rate.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbl_estimate_gross_margin_rate.Size = New System.Drawing.Size(71, 20)
        Me.lbl_estimate_gross_margin_rate.TabIndex = 287
        Me.lbl_estimate_gross_margin_rate.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lbl_estimate_gross_margin
        '
        Me.lbl_estimate_gross_margin.BackColor = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(170, Byte), Integer), CType(CType(150, Byte), Integer))
        Me.lbl_estimate_gross_margin.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lbl_estimate_gross_margin.Location = New System.Drawing.Point(297, 71)
        Me.lbl_estimate_gross_margin.Name = "lbl_estimate_gross_margin"
        Me.lbl_estimate_gross_margin.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbl_estimate_gross_margin.Size = New System.Drawing.Size(71, 20)
        Me.lbl_estimate_gross_margin.TabIndex = 286
        Me.lbl_estimate_gross_margin.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lbl_estimate_cost
        '
        Me.lbl_estimate_cost.BackColor = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(170, Byte), Integer), CType(CType(150, Byte), Integer))
        Me.lbl_estimate_cost.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lbl_estimate_cost.Location = New System.Drawing.Point(297, 51)
        Me.lbl_estimate_cost.Name = "lbl_estimate_cost"
        Me.lbl_estimate_cost.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbl_estimate_cost.Size = New System.Drawing.Size(71, 20)
        Me.lbl_estimate_cost.TabIndex = 285
        Me.lbl_estimate_cost.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lbl_estimate_money
        '
        Me.lbl_estimate_money.BackColor = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(170, Byte), Integer), CType(CType(150, Byte), Integer))
        Me.lbl_estimate_money.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lbl_estimate_money.Location = New System.Drawing.Point(297, 31)
        Me.lbl_estimate_money.Name = "lbl_estimate_money"
        Me.lbl_estimate_money.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbl_estimate_money.Size = New System.Drawing.Size(71, 20)
        Me.lbl_estimate_money.TabIndex = 284
        Me.lbl_estimate_money.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label30
        '
        Me.Label30.Location = New System.Drawing.Point(11, 11)
        Me.Label30.Name = "Label30"
        Me.Label30.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label30.Size = New System.Drawing.Size(97, 20)
        Me.Label30.TabIndex = 248
        Me.Label30.Text = "工事名："
        Me.Label30.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lbl_memo_on
        '
        Me.lbl_memo_on.AutoSize = True
        Me.lbl_memo_on.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lbl_memo_on.ForeColor = System.Drawing.Color.Red
        Me.lbl_memo_on.Location = New System.Drawing.Point(263, 36)
        Me.lbl_memo_on.Name = "lbl_memo_on"
        Me.lbl_memo_on.Size = New System.Drawing.Size(86, 16)
        Me.lbl_memo_on.TabIndex = 282
        Me.lbl_memo_on.Text = "メモ記入あり"
        '
        'btn_inquiry_view
        '
        Me.btn_inquiry_view.BackColor = System.Drawing.Color.Gainsboro
        Me.btn_inquiry_view.Location = New System.Drawing.Point(19, 30)
        Me.btn_inquiry_view.Name = "btn_inquiry_view"
        Me.btn_inquiry_view.Size = New System.Drawing.Size(103, 30)
        Me.btn_inquiry_view.TabIndex = 283
        Me.btn_inquiry_view.Text = "引合情報表示"
        Me.btn_inquiry_view.UseVisualStyleBackColor = False
        '
        'GroupBox3
        '
        Me.GroupBox3.Location = New System.Drawing.Point(13, 668)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(130, 43)
        Me.GroupBox3.TabIndex = 284
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "ステータス"
        '
        'cmb_status
        '
        Me.cmb_status.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmb_status.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cmb_status.FormattingEnabled = True
        Me.cmb_status.Items.AddRange(New Object() {"折衝中", "受注", "引渡し"})
        Me.cmb_status.Location = New System.Drawing.Point(17, 682)
        Me.cmb_status.Name = "cmb_status"
        Me.cmb_status.Size = New System.Drawing.Size(120, 24)
        Me.cmb_status.TabIndex = 221
        '
        'GroupBox5
        '
        Me.GroupBox5.BackColor = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(170, Byte), Integer), CType(CType(150, Byte), Integer))
        Me.GroupBox5.Controls.Add(Me.dg_appliance)
        Me.GroupBox5.Controls.Add(Me.btn_appliance_new)
        Me.GroupBox5.Location = New System.Drawing.Point(19, 383)
        Me.GroupBox5.Name = "GroupBox5"
        Me.GroupBox5.Size = New System.Drawing.Size(782, 108)
        Me.GroupBox5.TabIndex = 285
        Me.GroupBox5.TabStop = False
        Me.GroupBox5.Text = "器具一覧"
        '
        'dg_appliance
        '
        Me.dg_appliance.AllowUserToAddRows = False
        Me.dg_appliance.AllowUserToDeleteRows = False
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle1.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle1.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        DataGridViewCellStyle1.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle1.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dg_appliance.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle1
        Me.dg_appliance.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dg_appliance.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.col_appliance_edit, Me.col_appliance_del, Me.Column3, Me.Column4, Me.col_appliance_name, Me.Column6, Me.Column7, Me.col_appliance_sequence_num, Me.col_appliance_business_cd})
        Me.dg_appliance.Location = New System.Drawing.Point(6, 41)
        Me.dg_appliance.Name = "dg_appliance"
        Me.dg_appliance.ReadOnly = True
        Me.dg_appliance.RowHeadersVisible = False
        Me.dg_appliance.RowTemplate.Height = 21
        Me.dg_appliance.Size = New System.Drawing.Size(761, 63)
        Me.dg_appliance.TabIndex = 12
        '
        'col_appliance_edit
        '
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle2.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle2.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle2.NullValue = "変更する"
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.Color.Black
        Me.col_appliance_edit.DefaultCellStyle = DataGridViewCellStyle2
        Me.col_appliance_edit.Frozen = True
        Me.col_appliance_edit.HeaderText = "変更"
        Me.col_appliance_edit.Name = "col_appliance_edit"
        Me.col_appliance_edit.ReadOnly = True
        Me.col_appliance_edit.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.col_appliance_edit.Width = 60
        '
        'col_appliance_del
        '
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle3.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle3.ForeColor = System.Drawing.Color.Red
        DataGridViewCellStyle3.NullValue = "削除する"
        DataGridViewCellStyle3.SelectionBackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle3.SelectionForeColor = System.Drawing.Color.Red
        Me.col_appliance_del.DefaultCellStyle = DataGridViewCellStyle3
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
        DataGridViewCellStyle4.BackColor = System.Drawing.Color.White
        DataGridViewCellStyle4.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle4.SelectionBackColor = System.Drawing.Color.White
        DataGridViewCellStyle4.SelectionForeColor = System.Drawing.Color.Black
        Me.Column3.DefaultCellStyle = DataGridViewCellStyle4
        Me.Column3.HeaderText = "工事名"
        Me.Column3.Name = "Column3"
        Me.Column3.ReadOnly = True
        Me.Column3.Width = 150
        '
        'Column4
        '
        Me.Column4.DataPropertyName = "PART"
        DataGridViewCellStyle5.BackColor = System.Drawing.Color.White
        DataGridViewCellStyle5.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle5.SelectionBackColor = System.Drawing.Color.White
        DataGridViewCellStyle5.SelectionForeColor = System.Drawing.Color.Black
        Me.Column4.DefaultCellStyle = DataGridViewCellStyle5
        Me.Column4.HeaderText = "部位"
        Me.Column4.Name = "Column4"
        Me.Column4.ReadOnly = True
        Me.Column4.Width = 110
        '
        'col_appliance_name
        '
        Me.col_appliance_name.DataPropertyName = "APPLIANCE"
        DataGridViewCellStyle6.BackColor = System.Drawing.Color.White
        DataGridViewCellStyle6.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle6.SelectionBackColor = System.Drawing.Color.White
        DataGridViewCellStyle6.SelectionForeColor = System.Drawing.Color.Black
        Me.col_appliance_name.DefaultCellStyle = DataGridViewCellStyle6
        Me.col_appliance_name.HeaderText = "器具"
        Me.col_appliance_name.Name = "col_appliance_name"
        Me.col_appliance_name.ReadOnly = True
        Me.col_appliance_name.Width = 110
        '
        'Column6
        '
        Me.Column6.DataPropertyName = "MAKER"
        DataGridViewCellStyle7.BackColor = System.Drawing.Color.White
        DataGridViewCellStyle7.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle7.SelectionBackColor = System.Drawing.Color.White
        DataGridViewCellStyle7.SelectionForeColor = System.Drawing.Color.Black
        Me.Column6.DefaultCellStyle = DataGridViewCellStyle7
        Me.Column6.HeaderText = "メーカー"
        Me.Column6.Name = "Column6"
        Me.Column6.ReadOnly = True
        Me.Column6.Width = 110
        '
        'Column7
        '
        Me.Column7.DataPropertyName = "ARTICLE_NUM"
        DataGridViewCellStyle8.BackColor = System.Drawing.Color.White
        DataGridViewCellStyle8.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle8.SelectionBackColor = System.Drawing.Color.White
        DataGridViewCellStyle8.SelectionForeColor = System.Drawing.Color.Black
        Me.Column7.DefaultCellStyle = DataGridViewCellStyle8
        Me.Column7.HeaderText = "品番"
        Me.Column7.Name = "Column7"
        Me.Column7.ReadOnly = True
        Me.Column7.Width = 130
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
        Me.btn_appliance_new.Location = New System.Drawing.Point(6, 15)
        Me.btn_appliance_new.Name = "btn_appliance_new"
        Me.btn_appliance_new.Size = New System.Drawing.Size(96, 23)
        Me.btn_appliance_new.TabIndex = 11
        Me.btn_appliance_new.Text = "器具情報登録"
        Me.btn_appliance_new.UseVisualStyleBackColor = False
        '
        'GroupBox6
        '
        Me.GroupBox6.BackColor = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(170, Byte), Integer), CType(CType(150, Byte), Integer))
        Me.GroupBox6.Controls.Add(Me.dg_trader)
        Me.GroupBox6.Controls.Add(Me.btn_cooperation_new)
        Me.GroupBox6.Location = New System.Drawing.Point(18, 492)
        Me.GroupBox6.Name = "GroupBox6"
        Me.GroupBox6.Size = New System.Drawing.Size(783, 100)
        Me.GroupBox6.TabIndex = 286
        Me.GroupBox6.TabStop = False
        Me.GroupBox6.Text = "協力業者一覧"
        '
        'dg_trader
        '
        Me.dg_trader.AllowUserToAddRows = False
        Me.dg_trader.AllowUserToDeleteRows = False
        DataGridViewCellStyle9.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle9.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle9.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        DataGridViewCellStyle9.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle9.SelectionBackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle9.SelectionForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle9.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dg_trader.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle9
        Me.dg_trader.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dg_trader.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.col_trader_edit, Me.col_trader_del, Me.col_trader_construction_name, Me.col_trader_gyousyu, Me.col_trader_subcontractor_name, Me.col_trader_phone, Me.col_trader_sequence_num, Me.col_trader_business_cd})
        Me.dg_trader.Location = New System.Drawing.Point(6, 43)
        Me.dg_trader.Name = "dg_trader"
        Me.dg_trader.ReadOnly = True
        Me.dg_trader.RowHeadersVisible = False
        Me.dg_trader.RowTemplate.Height = 21
        Me.dg_trader.Size = New System.Drawing.Size(762, 53)
        Me.dg_trader.TabIndex = 18
        '
        'col_trader_edit
        '
        DataGridViewCellStyle10.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle10.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle10.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle10.NullValue = "変更する"
        DataGridViewCellStyle10.SelectionBackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle10.SelectionForeColor = System.Drawing.Color.Black
        Me.col_trader_edit.DefaultCellStyle = DataGridViewCellStyle10
        Me.col_trader_edit.Frozen = True
        Me.col_trader_edit.HeaderText = "変更"
        Me.col_trader_edit.Name = "col_trader_edit"
        Me.col_trader_edit.ReadOnly = True
        Me.col_trader_edit.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.col_trader_edit.Width = 60
        '
        'col_trader_del
        '
        DataGridViewCellStyle11.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle11.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle11.ForeColor = System.Drawing.Color.Red
        DataGridViewCellStyle11.NullValue = "削除する"
        DataGridViewCellStyle11.SelectionBackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle11.SelectionForeColor = System.Drawing.Color.Red
        Me.col_trader_del.DefaultCellStyle = DataGridViewCellStyle11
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
        DataGridViewCellStyle12.BackColor = System.Drawing.Color.White
        DataGridViewCellStyle12.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle12.SelectionBackColor = System.Drawing.Color.White
        DataGridViewCellStyle12.SelectionForeColor = System.Drawing.Color.Black
        Me.col_trader_construction_name.DefaultCellStyle = DataGridViewCellStyle12
        Me.col_trader_construction_name.HeaderText = "工事名"
        Me.col_trader_construction_name.Name = "col_trader_construction_name"
        Me.col_trader_construction_name.ReadOnly = True
        Me.col_trader_construction_name.Width = 180
        '
        'col_trader_gyousyu
        '
        Me.col_trader_gyousyu.DataPropertyName = "GYOUSYU"
        DataGridViewCellStyle13.BackColor = System.Drawing.Color.White
        DataGridViewCellStyle13.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle13.SelectionBackColor = System.Drawing.Color.White
        DataGridViewCellStyle13.SelectionForeColor = System.Drawing.Color.Black
        Me.col_trader_gyousyu.DefaultCellStyle = DataGridViewCellStyle13
        Me.col_trader_gyousyu.HeaderText = "業種"
        Me.col_trader_gyousyu.Name = "col_trader_gyousyu"
        Me.col_trader_gyousyu.ReadOnly = True
        Me.col_trader_gyousyu.Width = 160
        '
        'col_trader_subcontractor_name
        '
        Me.col_trader_subcontractor_name.DataPropertyName = "SUBCONTRACTOR_NAME"
        DataGridViewCellStyle14.BackColor = System.Drawing.Color.White
        DataGridViewCellStyle14.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle14.SelectionBackColor = System.Drawing.Color.White
        DataGridViewCellStyle14.SelectionForeColor = System.Drawing.Color.Black
        Me.col_trader_subcontractor_name.DefaultCellStyle = DataGridViewCellStyle14
        Me.col_trader_subcontractor_name.HeaderText = "施工業者"
        Me.col_trader_subcontractor_name.Name = "col_trader_subcontractor_name"
        Me.col_trader_subcontractor_name.ReadOnly = True
        Me.col_trader_subcontractor_name.Width = 160
        '
        'col_trader_phone
        '
        Me.col_trader_phone.DataPropertyName = "PHONE"
        DataGridViewCellStyle15.BackColor = System.Drawing.Color.White
        DataGridViewCellStyle15.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle15.SelectionBackColor = System.Drawing.Color.White
        DataGridViewCellStyle15.SelectionForeColor = System.Drawing.Color.Black
        Me.col_trader_phone.DefaultCellStyle = DataGridViewCellStyle15
        Me.col_trader_phone.HeaderText = "電話番号"
        Me.col_trader_phone.Name = "col_trader_phone"
        Me.col_trader_phone.ReadOnly = True
        Me.col_trader_phone.Width = 110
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
        Me.btn_cooperation_new.Location = New System.Drawing.Point(7, 16)
        Me.btn_cooperation_new.Name = "btn_cooperation_new"
        Me.btn_cooperation_new.Size = New System.Drawing.Size(117, 23)
        Me.btn_cooperation_new.TabIndex = 12
        Me.btn_cooperation_new.Text = "協力業者情報登録"
        Me.btn_cooperation_new.UseVisualStyleBackColor = False
        '
        'frm_delivery
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(813, 715)
        Me.Controls.Add(Me.GroupBox6)
        Me.Controls.Add(Me.GroupBox5)
        Me.Controls.Add(Me.cmb_status)
        Me.Controls.Add(Me.GroupBox3)
        Me.Controls.Add(Me.btn_inquiry_view)
        Me.Controls.Add(Me.lbl_memo_on)
        Me.Controls.Add(Me.btn_regist)
        Me.Controls.Add(Me.cmb_accepted_month)
        Me.Controls.Add(Me.Label32)
        Me.Controls.Add(Me.Label39)
        Me.Controls.Add(Me.Label44)
        Me.Controls.Add(Me.cmb_accepted_day)
        Me.Controls.Add(Me.cmb_accepted_year)
        Me.Controls.Add(Me.btn_memo)
        Me.Controls.Add(Me.GroupBox4)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.btn_cancel)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.cmb_salesman)
        Me.Controls.Add(Me.Label40)
        Me.Controls.Add(Me.cmb_receptionist)
        Me.Controls.Add(Me.Label38)
        Me.Controls.Add(Me.Label37)
        Me.Controls.Add(Me.Label1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frm_delivery"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "引渡し情報"
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.GroupBox4.ResumeLayout(False)
        Me.GroupBox4.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.GroupBox5.ResumeLayout(False)
        CType(Me.dg_appliance, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox6.ResumeLayout(False)
        CType(Me.dg_trader, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
