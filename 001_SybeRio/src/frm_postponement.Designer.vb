<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frm_postponement
    Inherits System.Windows.Forms.Form

    'フォームがコンポーネントの一覧をクリーンアップするために dispose をオーバーライドします。
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Windows フォーム デザイナーで必要です。
    Private components As System.ComponentModel.IContainer

    'メモ: 以下のプロシージャは Windows フォーム デザイナーで必要です。
    'Windows フォーム デザイナーを使用して変更できます。  
    'コード エディターを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.btn_cancel = New System.Windows.Forms.Button
        Me.grp_postponement = New System.Windows.Forms.GroupBox
        Me.cmb_postponement_month = New System.Windows.Forms.ComboBox
        Me.Label7 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.Label8 = New System.Windows.Forms.Label
        Me.txt_reason = New System.Windows.Forms.TextBox
        Me.Label9 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.cmb_postponement_day = New System.Windows.Forms.ComboBox
        Me.cmb_postponement_year = New System.Windows.Forms.ComboBox
        Me.cmb_salesman = New System.Windows.Forms.ComboBox
        Me.Label40 = New System.Windows.Forms.Label
        Me.cmb_receptionist = New System.Windows.Forms.ComboBox
        Me.Label38 = New System.Windows.Forms.Label
        Me.Label37 = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.btn_regist = New System.Windows.Forms.Button
        Me.cmb_accepted_month = New System.Windows.Forms.ComboBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label6 = New System.Windows.Forms.Label
        Me.Label10 = New System.Windows.Forms.Label
        Me.cmb_accepted_day = New System.Windows.Forms.ComboBox
        Me.cmb_accepted_year = New System.Windows.Forms.ComboBox
        Me.GroupBox3 = New System.Windows.Forms.GroupBox
        Me.cmb_status = New System.Windows.Forms.ComboBox
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.lbl_completion_expected_date = New System.Windows.Forms.Label
        Me.lbl_order_expected_date = New System.Windows.Forms.Label
        Me.lbl_estimate_date = New System.Windows.Forms.Label
        Me.lbl_estimator = New System.Windows.Forms.Label
        Me.lbl_construction_name = New System.Windows.Forms.Label
        Me.lbl_gross_margin_rate = New System.Windows.Forms.Label
        Me.lbl_gross_margin = New System.Windows.Forms.Label
        Me.lbl_cost = New System.Windows.Forms.Label
        Me.lbl_estimate_money = New System.Windows.Forms.Label
        Me.Label19 = New System.Windows.Forms.Label
        Me.btn_estimate = New System.Windows.Forms.Button
        Me.txt_estimate_memo = New System.Windows.Forms.TextBox
        Me.Label11 = New System.Windows.Forms.Label
        Me.Label25 = New System.Windows.Forms.Label
        Me.Label24 = New System.Windows.Forms.Label
        Me.Label17 = New System.Windows.Forms.Label
        Me.Label16 = New System.Windows.Forms.Label
        Me.Label15 = New System.Windows.Forms.Label
        Me.Label14 = New System.Windows.Forms.Label
        Me.Label13 = New System.Windows.Forms.Label
        Me.Label12 = New System.Windows.Forms.Label
        Me.btn_inquiry_view = New System.Windows.Forms.Button
        Me.grp_postponement.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.SuspendLayout()
        '
        'btn_cancel
        '
        Me.btn_cancel.BackColor = System.Drawing.Color.Gainsboro
        Me.btn_cancel.Location = New System.Drawing.Point(412, 416)
        Me.btn_cancel.Name = "btn_cancel"
        Me.btn_cancel.Size = New System.Drawing.Size(117, 34)
        Me.btn_cancel.TabIndex = 13
        Me.btn_cancel.Text = "閉じる"
        Me.btn_cancel.UseVisualStyleBackColor = False
        '
        'grp_postponement
        '
        Me.grp_postponement.BackColor = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(170, Byte), Integer), CType(CType(150, Byte), Integer))
        Me.grp_postponement.Controls.Add(Me.cmb_postponement_month)
        Me.grp_postponement.Controls.Add(Me.Label7)
        Me.grp_postponement.Controls.Add(Me.Label4)
        Me.grp_postponement.Controls.Add(Me.Label8)
        Me.grp_postponement.Controls.Add(Me.txt_reason)
        Me.grp_postponement.Controls.Add(Me.Label9)
        Me.grp_postponement.Controls.Add(Me.Label3)
        Me.grp_postponement.Controls.Add(Me.cmb_postponement_day)
        Me.grp_postponement.Controls.Add(Me.cmb_postponement_year)
        Me.grp_postponement.Location = New System.Drawing.Point(12, 270)
        Me.grp_postponement.Name = "grp_postponement"
        Me.grp_postponement.Size = New System.Drawing.Size(734, 131)
        Me.grp_postponement.TabIndex = 7
        Me.grp_postponement.TabStop = False
        Me.grp_postponement.Text = "延期情報"
        '
        'cmb_postponement_month
        '
        Me.cmb_postponement_month.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmb_postponement_month.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cmb_postponement_month.Items.AddRange(New Object() {"01", "02", "03", "04", "05", "06", "07", "08", "09", "10", "11", "12"})
        Me.cmb_postponement_month.Location = New System.Drawing.Point(188, 14)
        Me.cmb_postponement_month.Name = "cmb_postponement_month"
        Me.cmb_postponement_month.Size = New System.Drawing.Size(45, 24)
        Me.cmb_postponement_month.TabIndex = 8
        '
        'Label7
        '
        Me.Label7.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label7.Location = New System.Drawing.Point(296, 13)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(22, 23)
        Me.Label7.TabIndex = 274
        Me.Label7.Text = "日"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label4
        '
        Me.Label4.Location = New System.Drawing.Point(16, 15)
        Me.Label4.Name = "Label4"
        Me.Label4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label4.Size = New System.Drawing.Size(82, 23)
        Me.Label4.TabIndex = 251
        Me.Label4.Text = "延期日："
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label8
        '
        Me.Label8.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label8.Location = New System.Drawing.Point(234, 13)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(22, 23)
        Me.Label8.TabIndex = 273
        Me.Label8.Text = "月"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txt_reason
        '
        Me.txt_reason.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt_reason.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.txt_reason.Location = New System.Drawing.Point(102, 43)
        Me.txt_reason.MaxLength = 200
        Me.txt_reason.Multiline = True
        Me.txt_reason.Name = "txt_reason"
        Me.txt_reason.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txt_reason.Size = New System.Drawing.Size(620, 71)
        Me.txt_reason.TabIndex = 10
        '
        'Label9
        '
        Me.Label9.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label9.Location = New System.Drawing.Point(166, 13)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(22, 23)
        Me.Label9.TabIndex = 272
        Me.Label9.Text = "年"
        Me.Label9.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label3
        '
        Me.Label3.Location = New System.Drawing.Point(16, 40)
        Me.Label3.Name = "Label3"
        Me.Label3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label3.Size = New System.Drawing.Size(82, 23)
        Me.Label3.TabIndex = 248
        Me.Label3.Text = "延期理由："
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'cmb_postponement_day
        '
        Me.cmb_postponement_day.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmb_postponement_day.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cmb_postponement_day.Items.AddRange(New Object() {"01", "02", "03", "04", "05", "06", "07", "08", "09", "10", "11", "12", "13", "14", "15", "16", "17", "18", "19", "20", "21", "22", "23", "24", "25", "26", "27", "28", "29", "30", "31"})
        Me.cmb_postponement_day.Location = New System.Drawing.Point(256, 13)
        Me.cmb_postponement_day.Name = "cmb_postponement_day"
        Me.cmb_postponement_day.Size = New System.Drawing.Size(39, 24)
        Me.cmb_postponement_day.TabIndex = 9
        '
        'cmb_postponement_year
        '
        Me.cmb_postponement_year.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmb_postponement_year.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cmb_postponement_year.Location = New System.Drawing.Point(102, 13)
        Me.cmb_postponement_year.Name = "cmb_postponement_year"
        Me.cmb_postponement_year.Size = New System.Drawing.Size(63, 24)
        Me.cmb_postponement_year.TabIndex = 7
        '
        'cmb_salesman
        '
        Me.cmb_salesman.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmb_salesman.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cmb_salesman.Items.AddRange(New Object() {"担当者1", "担当者2", "担当者3", "担当者4", "担当者5", "担当者6", "担当者7", "担当者8", "担当者9", "担当者10", "担当者11", "担当者12"})
        Me.cmb_salesman.Location = New System.Drawing.Point(597, 12)
        Me.cmb_salesman.Name = "cmb_salesman"
        Me.cmb_salesman.Size = New System.Drawing.Size(149, 24)
        Me.cmb_salesman.TabIndex = 2
        '
        'Label40
        '
        Me.Label40.Location = New System.Drawing.Point(515, 12)
        Me.Label40.Name = "Label40"
        Me.Label40.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label40.Size = New System.Drawing.Size(82, 23)
        Me.Label40.TabIndex = 255
        Me.Label40.Text = "営業担当者："
        Me.Label40.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'cmb_receptionist
        '
        Me.cmb_receptionist.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmb_receptionist.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cmb_receptionist.Items.AddRange(New Object() {"担当者1", "担当者2", "担当者3", "担当者4", "担当者5", "担当者6", "担当者7", "担当者8", "担当者9", "担当者10", "担当者11", "担当者12"})
        Me.cmb_receptionist.Location = New System.Drawing.Point(360, 12)
        Me.cmb_receptionist.Name = "cmb_receptionist"
        Me.cmb_receptionist.Size = New System.Drawing.Size(149, 24)
        Me.cmb_receptionist.TabIndex = 1
        '
        'Label38
        '
        Me.Label38.Location = New System.Drawing.Point(468, 51)
        Me.Label38.Name = "Label38"
        Me.Label38.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label38.Size = New System.Drawing.Size(59, 23)
        Me.Label38.TabIndex = 253
        Me.Label38.Text = "受付日："
        Me.Label38.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label37
        '
        Me.Label37.Location = New System.Drawing.Point(278, 12)
        Me.Label37.Name = "Label37"
        Me.Label37.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label37.Size = New System.Drawing.Size(82, 23)
        Me.Label37.TabIndex = 252
        Me.Label37.Text = "受付担当者："
        Me.Label37.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("MS UI Gothic", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label1.Location = New System.Drawing.Point(12, 9)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(98, 21)
        Me.Label1.TabIndex = 251
        Me.Label1.Text = "延期情報"
        '
        'btn_regist
        '
        Me.btn_regist.BackColor = System.Drawing.Color.Gainsboro
        Me.btn_regist.Location = New System.Drawing.Point(230, 416)
        Me.btn_regist.Name = "btn_regist"
        Me.btn_regist.Size = New System.Drawing.Size(117, 34)
        Me.btn_regist.TabIndex = 12
        Me.btn_regist.Text = "登録"
        Me.btn_regist.UseVisualStyleBackColor = False
        '
        'cmb_accepted_month
        '
        Me.cmb_accepted_month.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmb_accepted_month.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cmb_accepted_month.Items.AddRange(New Object() {"01", "02", "03", "04", "05", "06", "07", "08", "09", "10", "11", "12"})
        Me.cmb_accepted_month.Location = New System.Drawing.Point(614, 51)
        Me.cmb_accepted_month.Name = "cmb_accepted_month"
        Me.cmb_accepted_month.Size = New System.Drawing.Size(45, 24)
        Me.cmb_accepted_month.TabIndex = 4
        '
        'Label2
        '
        Me.Label2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label2.Location = New System.Drawing.Point(722, 50)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(22, 23)
        Me.Label2.TabIndex = 268
        Me.Label2.Text = "日"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label6
        '
        Me.Label6.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label6.Location = New System.Drawing.Point(660, 50)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(22, 23)
        Me.Label6.TabIndex = 267
        Me.Label6.Text = "月"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label10
        '
        Me.Label10.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label10.Location = New System.Drawing.Point(592, 50)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(22, 23)
        Me.Label10.TabIndex = 266
        Me.Label10.Text = "年"
        Me.Label10.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'cmb_accepted_day
        '
        Me.cmb_accepted_day.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmb_accepted_day.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cmb_accepted_day.Items.AddRange(New Object() {"01", "02", "03", "04", "05", "06", "07", "08", "09", "10", "11", "12", "13", "14", "15", "16", "17", "18", "19", "20", "21", "22", "23", "24", "25", "26", "27", "28", "29", "30", "31"})
        Me.cmb_accepted_day.Location = New System.Drawing.Point(682, 50)
        Me.cmb_accepted_day.Name = "cmb_accepted_day"
        Me.cmb_accepted_day.Size = New System.Drawing.Size(39, 24)
        Me.cmb_accepted_day.TabIndex = 5
        '
        'cmb_accepted_year
        '
        Me.cmb_accepted_year.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmb_accepted_year.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cmb_accepted_year.Location = New System.Drawing.Point(528, 50)
        Me.cmb_accepted_year.Name = "cmb_accepted_year"
        Me.cmb_accepted_year.Size = New System.Drawing.Size(63, 24)
        Me.cmb_accepted_year.TabIndex = 3
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.cmb_status)
        Me.GroupBox3.Location = New System.Drawing.Point(12, 407)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(139, 45)
        Me.GroupBox3.TabIndex = 8
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "ステータス"
        '
        'cmb_status
        '
        Me.cmb_status.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmb_status.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cmb_status.Items.AddRange(New Object() {"折衝中", "延期"})
        Me.cmb_status.Location = New System.Drawing.Point(14, 15)
        Me.cmb_status.Name = "cmb_status"
        Me.cmb_status.Size = New System.Drawing.Size(114, 24)
        Me.cmb_status.TabIndex = 11
        '
        'GroupBox1
        '
        Me.GroupBox1.BackColor = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(170, Byte), Integer), CType(CType(150, Byte), Integer))
        Me.GroupBox1.Controls.Add(Me.lbl_completion_expected_date)
        Me.GroupBox1.Controls.Add(Me.lbl_order_expected_date)
        Me.GroupBox1.Controls.Add(Me.lbl_estimate_date)
        Me.GroupBox1.Controls.Add(Me.lbl_estimator)
        Me.GroupBox1.Controls.Add(Me.lbl_construction_name)
        Me.GroupBox1.Controls.Add(Me.lbl_gross_margin_rate)
        Me.GroupBox1.Controls.Add(Me.lbl_gross_margin)
        Me.GroupBox1.Controls.Add(Me.lbl_cost)
        Me.GroupBox1.Controls.Add(Me.lbl_estimate_money)
        Me.GroupBox1.Controls.Add(Me.Label19)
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
        Me.GroupBox1.Location = New System.Drawing.Point(12, 86)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(734, 182)
        Me.GroupBox1.TabIndex = 269
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "見積情報"
        '
        'lbl_completion_expected_date
        '
        Me.lbl_completion_expected_date.BackColor = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(170, Byte), Integer), CType(CType(150, Byte), Integer))
        Me.lbl_completion_expected_date.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lbl_completion_expected_date.Location = New System.Drawing.Point(100, 95)
        Me.lbl_completion_expected_date.Name = "lbl_completion_expected_date"
        Me.lbl_completion_expected_date.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbl_completion_expected_date.Size = New System.Drawing.Size(122, 20)
        Me.lbl_completion_expected_date.TabIndex = 294
        Me.lbl_completion_expected_date.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbl_order_expected_date
        '
        Me.lbl_order_expected_date.BackColor = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(170, Byte), Integer), CType(CType(150, Byte), Integer))
        Me.lbl_order_expected_date.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lbl_order_expected_date.Location = New System.Drawing.Point(100, 75)
        Me.lbl_order_expected_date.Name = "lbl_order_expected_date"
        Me.lbl_order_expected_date.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbl_order_expected_date.Size = New System.Drawing.Size(122, 20)
        Me.lbl_order_expected_date.TabIndex = 293
        Me.lbl_order_expected_date.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbl_estimate_date
        '
        Me.lbl_estimate_date.BackColor = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(170, Byte), Integer), CType(CType(150, Byte), Integer))
        Me.lbl_estimate_date.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lbl_estimate_date.Location = New System.Drawing.Point(100, 55)
        Me.lbl_estimate_date.Name = "lbl_estimate_date"
        Me.lbl_estimate_date.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbl_estimate_date.Size = New System.Drawing.Size(122, 20)
        Me.lbl_estimate_date.TabIndex = 292
        Me.lbl_estimate_date.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbl_estimator
        '
        Me.lbl_estimator.BackColor = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(170, Byte), Integer), CType(CType(150, Byte), Integer))
        Me.lbl_estimator.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lbl_estimator.Location = New System.Drawing.Point(100, 35)
        Me.lbl_estimator.Name = "lbl_estimator"
        Me.lbl_estimator.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbl_estimator.Size = New System.Drawing.Size(122, 20)
        Me.lbl_estimator.TabIndex = 291
        Me.lbl_estimator.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbl_construction_name
        '
        Me.lbl_construction_name.BackColor = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(170, Byte), Integer), CType(CType(150, Byte), Integer))
        Me.lbl_construction_name.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lbl_construction_name.Location = New System.Drawing.Point(100, 15)
        Me.lbl_construction_name.Name = "lbl_construction_name"
        Me.lbl_construction_name.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbl_construction_name.Size = New System.Drawing.Size(618, 20)
        Me.lbl_construction_name.TabIndex = 291
        Me.lbl_construction_name.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbl_gross_margin_rate
        '
        Me.lbl_gross_margin_rate.BackColor = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(170, Byte), Integer), CType(CType(150, Byte), Integer))
        Me.lbl_gross_margin_rate.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lbl_gross_margin_rate.Location = New System.Drawing.Point(303, 95)
        Me.lbl_gross_margin_rate.Name = "lbl_gross_margin_rate"
        Me.lbl_gross_margin_rate.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbl_gross_margin_rate.Size = New System.Drawing.Size(60, 20)
        Me.lbl_gross_margin_rate.TabIndex = 290
        Me.lbl_gross_margin_rate.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lbl_gross_margin
        '
        Me.lbl_gross_margin.BackColor = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(170, Byte), Integer), CType(CType(150, Byte), Integer))
        Me.lbl_gross_margin.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lbl_gross_margin.Location = New System.Drawing.Point(303, 75)
        Me.lbl_gross_margin.Name = "lbl_gross_margin"
        Me.lbl_gross_margin.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbl_gross_margin.Size = New System.Drawing.Size(60, 20)
        Me.lbl_gross_margin.TabIndex = 289
        Me.lbl_gross_margin.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lbl_cost
        '
        Me.lbl_cost.BackColor = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(170, Byte), Integer), CType(CType(150, Byte), Integer))
        Me.lbl_cost.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lbl_cost.Location = New System.Drawing.Point(303, 55)
        Me.lbl_cost.Name = "lbl_cost"
        Me.lbl_cost.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbl_cost.Size = New System.Drawing.Size(60, 20)
        Me.lbl_cost.TabIndex = 288
        Me.lbl_cost.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lbl_estimate_money
        '
        Me.lbl_estimate_money.BackColor = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(170, Byte), Integer), CType(CType(150, Byte), Integer))
        Me.lbl_estimate_money.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lbl_estimate_money.Location = New System.Drawing.Point(303, 35)
        Me.lbl_estimate_money.Name = "lbl_estimate_money"
        Me.lbl_estimate_money.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbl_estimate_money.Size = New System.Drawing.Size(60, 20)
        Me.lbl_estimate_money.TabIndex = 287
        Me.lbl_estimate_money.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label19
        '
        Me.Label19.Location = New System.Drawing.Point(3, 15)
        Me.Label19.Name = "Label19"
        Me.Label19.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label19.Size = New System.Drawing.Size(97, 20)
        Me.Label19.TabIndex = 248
        Me.Label19.Text = "工事名："
        Me.Label19.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'btn_estimate
        '
        Me.btn_estimate.BackColor = System.Drawing.Color.Gainsboro
        Me.btn_estimate.Location = New System.Drawing.Point(628, 41)
        Me.btn_estimate.Name = "btn_estimate"
        Me.btn_estimate.Size = New System.Drawing.Size(94, 34)
        Me.btn_estimate.TabIndex = 6
        Me.btn_estimate.Text = "見積情報登録"
        Me.btn_estimate.UseVisualStyleBackColor = False
        '
        'txt_estimate_memo
        '
        Me.txt_estimate_memo.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt_estimate_memo.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txt_estimate_memo.Location = New System.Drawing.Point(419, 83)
        Me.txt_estimate_memo.Multiline = True
        Me.txt_estimate_memo.Name = "txt_estimate_memo"
        Me.txt_estimate_memo.ReadOnly = True
        Me.txt_estimate_memo.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txt_estimate_memo.Size = New System.Drawing.Size(303, 96)
        Me.txt_estimate_memo.TabIndex = 247
        '
        'Label11
        '
        Me.Label11.Location = New System.Drawing.Point(381, 81)
        Me.Label11.Name = "Label11"
        Me.Label11.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label11.Size = New System.Drawing.Size(32, 23)
        Me.Label11.TabIndex = 246
        Me.Label11.Text = "メモ："
        Me.Label11.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label25
        '
        Me.Label25.Location = New System.Drawing.Point(3, 95)
        Me.Label25.Name = "Label25"
        Me.Label25.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label25.Size = New System.Drawing.Size(97, 20)
        Me.Label25.TabIndex = 238
        Me.Label25.Text = "工事完了予定日："
        Me.Label25.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label24
        '
        Me.Label24.Location = New System.Drawing.Point(3, 75)
        Me.Label24.Name = "Label24"
        Me.Label24.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label24.Size = New System.Drawing.Size(97, 20)
        Me.Label24.TabIndex = 237
        Me.Label24.Text = "受注予定日："
        Me.Label24.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label17
        '
        Me.Label17.Location = New System.Drawing.Point(218, 95)
        Me.Label17.Name = "Label17"
        Me.Label17.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label17.Size = New System.Drawing.Size(79, 20)
        Me.Label17.TabIndex = 230
        Me.Label17.Text = "粗利率："
        Me.Label17.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label16
        '
        Me.Label16.Location = New System.Drawing.Point(218, 75)
        Me.Label16.Name = "Label16"
        Me.Label16.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label16.Size = New System.Drawing.Size(79, 20)
        Me.Label16.TabIndex = 229
        Me.Label16.Text = "粗利額："
        Me.Label16.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label15
        '
        Me.Label15.Location = New System.Drawing.Point(218, 55)
        Me.Label15.Name = "Label15"
        Me.Label15.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label15.Size = New System.Drawing.Size(79, 20)
        Me.Label15.TabIndex = 228
        Me.Label15.Text = "原価："
        Me.Label15.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label14
        '
        Me.Label14.Location = New System.Drawing.Point(218, 35)
        Me.Label14.Name = "Label14"
        Me.Label14.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label14.Size = New System.Drawing.Size(79, 20)
        Me.Label14.TabIndex = 227
        Me.Label14.Text = "見積金額："
        Me.Label14.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label13
        '
        Me.Label13.Location = New System.Drawing.Point(3, 35)
        Me.Label13.Name = "Label13"
        Me.Label13.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label13.Size = New System.Drawing.Size(97, 20)
        Me.Label13.TabIndex = 226
        Me.Label13.Text = "見積担当者："
        Me.Label13.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label12
        '
        Me.Label12.Location = New System.Drawing.Point(3, 55)
        Me.Label12.Name = "Label12"
        Me.Label12.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label12.Size = New System.Drawing.Size(97, 20)
        Me.Label12.TabIndex = 225
        Me.Label12.Text = "見積日："
        Me.Label12.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'btn_inquiry_view
        '
        Me.btn_inquiry_view.BackColor = System.Drawing.Color.Gainsboro
        Me.btn_inquiry_view.Location = New System.Drawing.Point(12, 50)
        Me.btn_inquiry_view.Name = "btn_inquiry_view"
        Me.btn_inquiry_view.Size = New System.Drawing.Size(103, 30)
        Me.btn_inquiry_view.TabIndex = 285
        Me.btn_inquiry_view.Text = "引合情報表示"
        Me.btn_inquiry_view.UseVisualStyleBackColor = False
        '
        'frm_postponement
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(758, 470)
        Me.Controls.Add(Me.btn_inquiry_view)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.GroupBox3)
        Me.Controls.Add(Me.cmb_accepted_month)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.Label10)
        Me.Controls.Add(Me.cmb_accepted_day)
        Me.Controls.Add(Me.cmb_accepted_year)
        Me.Controls.Add(Me.btn_regist)
        Me.Controls.Add(Me.btn_cancel)
        Me.Controls.Add(Me.grp_postponement)
        Me.Controls.Add(Me.cmb_salesman)
        Me.Controls.Add(Me.Label40)
        Me.Controls.Add(Me.cmb_receptionist)
        Me.Controls.Add(Me.Label38)
        Me.Controls.Add(Me.Label37)
        Me.Controls.Add(Me.Label1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frm_postponement"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "延期情報"
        Me.grp_postponement.ResumeLayout(False)
        Me.grp_postponement.PerformLayout()
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents btn_cancel As System.Windows.Forms.Button
    Friend WithEvents grp_postponement As System.Windows.Forms.GroupBox
    Friend WithEvents txt_reason As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents cmb_salesman As System.Windows.Forms.ComboBox
    Friend WithEvents Label40 As System.Windows.Forms.Label
    Friend WithEvents cmb_receptionist As System.Windows.Forms.ComboBox
    Friend WithEvents Label38 As System.Windows.Forms.Label
    Friend WithEvents Label37 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents btn_regist As System.Windows.Forms.Button
    Friend WithEvents cmb_postponement_month As System.Windows.Forms.ComboBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents cmb_postponement_day As System.Windows.Forms.ComboBox
    Friend WithEvents cmb_postponement_year As System.Windows.Forms.ComboBox
    Friend WithEvents cmb_accepted_month As System.Windows.Forms.ComboBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents cmb_accepted_day As System.Windows.Forms.ComboBox
    Friend WithEvents cmb_accepted_year As System.Windows.Forms.ComboBox
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents cmb_status As System.Windows.Forms.ComboBox
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents btn_estimate As System.Windows.Forms.Button
    Friend WithEvents txt_estimate_memo As System.Windows.Forms.TextBox
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Label25 As System.Windows.Forms.Label
    Friend WithEvents Label24 As System.Windows.Forms.Label
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents btn_inquiry_view As System.Windows.Forms.Button
    Friend WithEvents lbl_completion_expected_date As System.Windows.Forms.Label
    Friend WithEvents lbl_order_expected_date As System.Windows.Forms.Label
    Friend WithEvents lbl_estimate_date As System.Windows.Forms.Label
    Friend WithEvents lbl_estimator As System.Windows.Forms.Label
    Friend WithEvents lbl_construction_name As System.Windows.Forms.Label
    Friend WithEvents lbl_gross_margin_rate As System.Windows.Forms.Label
    Friend WithEvents lbl_gross_margin As System.Windows.Forms.Label
    Friend WithEvents lbl_cost As System.Windows.Forms.Label
    Friend WithEvents lbl_estimate_money As System.Windows.Forms.Label
End Class
