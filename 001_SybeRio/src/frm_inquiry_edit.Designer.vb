<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frm_inquiry_edit
    Inherits System.Windows.Forms.Form

    'フォームがコンポーネントの一覧をクリーンアップするために dispose をオーバーライドします。
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Windows フォーム デザイナで必要です。
    Private components As System.ComponentModel.IContainer

    'メモ: 以下のプロシージャは Windows フォーム デザイナで必要です。
    'Windows フォーム デザイナを使用して変更できます。
    'コード エディタを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.Label1 = New System.Windows.Forms.Label
        Me.lbl_coustomer_name = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.lbl_phone = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.lbl_house_name = New System.Windows.Forms.Label
        Me.btn_customer_info = New System.Windows.Forms.Button
        Me.btn_inquiry_view = New System.Windows.Forms.Button
        Me.grp_inquiry = New System.Windows.Forms.GroupBox
        Me.Label4 = New System.Windows.Forms.Label
        Me.cmb_accepted_year = New System.Windows.Forms.ComboBox
        Me.Label5 = New System.Windows.Forms.Label
        Me.cmb_accepted_month = New System.Windows.Forms.ComboBox
        Me.Label6 = New System.Windows.Forms.Label
        Me.cmb_accepted_day = New System.Windows.Forms.ComboBox
        Me.Label7 = New System.Windows.Forms.Label
        Me.Label8 = New System.Windows.Forms.Label
        Me.cmb_receptionist = New System.Windows.Forms.ComboBox
        Me.Label9 = New System.Windows.Forms.Label
        Me.cmb_salesman = New System.Windows.Forms.ComboBox
        Me.Label10 = New System.Windows.Forms.Label
        Me.cmb_rank = New System.Windows.Forms.ComboBox
        Me.Label11 = New System.Windows.Forms.Label
        Me.cmb_inquiry_div = New System.Windows.Forms.ComboBox
        Me.Label12 = New System.Windows.Forms.Label
        Me.cmb_construction_form = New System.Windows.Forms.ComboBox
        Me.Label13 = New System.Windows.Forms.Label
        Me.cmb_status = New System.Windows.Forms.ComboBox
        Me.grp_investigation = New System.Windows.Forms.GroupBox
        Me.Label14 = New System.Windows.Forms.Label
        Me.cmb_investigation_year = New System.Windows.Forms.ComboBox
        Me.Label15 = New System.Windows.Forms.Label
        Me.cmb_investigation_month = New System.Windows.Forms.ComboBox
        Me.Label16 = New System.Windows.Forms.Label
        Me.cmb_investigation_day = New System.Windows.Forms.ComboBox
        Me.Label17 = New System.Windows.Forms.Label
        Me.Label18 = New System.Windows.Forms.Label
        Me.cmb_investigation_person = New System.Windows.Forms.ComboBox
        Me.Label19 = New System.Windows.Forms.Label
        Me.cmb_investigation_group = New System.Windows.Forms.ComboBox
        Me.Label20 = New System.Windows.Forms.Label
        Me.txt_investigation_memo = New System.Windows.Forms.TextBox
        Me.grp_estimate = New System.Windows.Forms.GroupBox
        Me.Label21 = New System.Windows.Forms.Label
        Me.lbl_estimate_date = New System.Windows.Forms.Label
        Me.Label22 = New System.Windows.Forms.Label
        Me.lbl_estimator = New System.Windows.Forms.Label
        Me.Label23 = New System.Windows.Forms.Label
        Me.lbl_construction_name = New System.Windows.Forms.Label
        Me.Label24 = New System.Windows.Forms.Label
        Me.lbl_estimate_money = New System.Windows.Forms.Label
        Me.Label25 = New System.Windows.Forms.Label
        Me.lbl_cost = New System.Windows.Forms.Label
        Me.Label26 = New System.Windows.Forms.Label
        Me.lbl_gross_margin = New System.Windows.Forms.Label
        Me.Label27 = New System.Windows.Forms.Label
        Me.lbl_gross_margin_rate = New System.Windows.Forms.Label
        Me.Label28 = New System.Windows.Forms.Label
        Me.lbl_order_expected_date = New System.Windows.Forms.Label
        Me.Label29 = New System.Windows.Forms.Label
        Me.lbl_completion_expected_date = New System.Windows.Forms.Label
        Me.btn_estimate = New System.Windows.Forms.Button
        Me.Label30 = New System.Windows.Forms.Label
        Me.btn_memo = New System.Windows.Forms.Button
        Me.dg_memo = New System.Windows.Forms.DataGridView
        Me.col_memo_date = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.col_memo = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.col_next_action = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.btn_appliance = New System.Windows.Forms.Button
        Me.btn_trader = New System.Windows.Forms.Button
        Me.btn_file = New System.Windows.Forms.Button
        Me.btn_regist = New System.Windows.Forms.Button
        Me.btn_cancel = New System.Windows.Forms.Button
        CType(Me.dg_memo, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grp_inquiry.SuspendLayout()
        Me.grp_investigation.SuspendLayout()
        Me.grp_estimate.SuspendLayout()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(12, 14)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(54, 12)
        Me.Label1.TabIndex = 1
        Me.Label1.Text = "顧客名"
        '
        'lbl_coustomer_name
        '
        Me.lbl_coustomer_name.BackColor = System.Drawing.Color.White
        Me.lbl_coustomer_name.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_coustomer_name.Location = New System.Drawing.Point(72, 10)
        Me.lbl_coustomer_name.Name = "lbl_coustomer_name"
        Me.lbl_coustomer_name.Size = New System.Drawing.Size(200, 19)
        Me.lbl_coustomer_name.TabIndex = 2
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(290, 14)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(64, 12)
        Me.Label2.TabIndex = 3
        Me.Label2.Text = "電話番号"
        '
        'lbl_phone
        '
        Me.lbl_phone.BackColor = System.Drawing.Color.White
        Me.lbl_phone.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_phone.Location = New System.Drawing.Point(360, 10)
        Me.lbl_phone.Name = "lbl_phone"
        Me.lbl_phone.Size = New System.Drawing.Size(130, 19)
        Me.lbl_phone.TabIndex = 4
        '
        'Label3
        '
        Me.Label3.Location = New System.Drawing.Point(520, 14)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(54, 12)
        Me.Label3.TabIndex = 5
        Me.Label3.Text = "物件名"
        '
        'lbl_house_name
        '
        Me.lbl_house_name.BackColor = System.Drawing.Color.White
        Me.lbl_house_name.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_house_name.Location = New System.Drawing.Point(580, 10)
        Me.lbl_house_name.Name = "lbl_house_name"
        Me.lbl_house_name.Size = New System.Drawing.Size(220, 19)
        Me.lbl_house_name.TabIndex = 6
        '
        'btn_customer_info
        '
        Me.btn_customer_info.BackColor = System.Drawing.Color.Gainsboro
        Me.btn_customer_info.Location = New System.Drawing.Point(12, 36)
        Me.btn_customer_info.Name = "btn_customer_info"
        Me.btn_customer_info.Size = New System.Drawing.Size(110, 24)
        Me.btn_customer_info.TabIndex = 7
        Me.btn_customer_info.Text = "顧客情報"
        Me.btn_customer_info.UseVisualStyleBackColor = False
        '
        'btn_inquiry_view
        '
        Me.btn_inquiry_view.BackColor = System.Drawing.Color.Gainsboro
        Me.btn_inquiry_view.Location = New System.Drawing.Point(130, 36)
        Me.btn_inquiry_view.Name = "btn_inquiry_view"
        Me.btn_inquiry_view.Size = New System.Drawing.Size(110, 24)
        Me.btn_inquiry_view.TabIndex = 8
        Me.btn_inquiry_view.Text = "引合情報表示"
        Me.btn_inquiry_view.UseVisualStyleBackColor = False
        '
        'grp_inquiry
        '
        Me.grp_inquiry.Controls.Add(Me.cmb_status)
        Me.grp_inquiry.Controls.Add(Me.Label13)
        Me.grp_inquiry.Controls.Add(Me.cmb_construction_form)
        Me.grp_inquiry.Controls.Add(Me.Label12)
        Me.grp_inquiry.Controls.Add(Me.cmb_inquiry_div)
        Me.grp_inquiry.Controls.Add(Me.Label11)
        Me.grp_inquiry.Controls.Add(Me.cmb_rank)
        Me.grp_inquiry.Controls.Add(Me.Label10)
        Me.grp_inquiry.Controls.Add(Me.cmb_salesman)
        Me.grp_inquiry.Controls.Add(Me.Label9)
        Me.grp_inquiry.Controls.Add(Me.cmb_receptionist)
        Me.grp_inquiry.Controls.Add(Me.Label8)
        Me.grp_inquiry.Controls.Add(Me.Label7)
        Me.grp_inquiry.Controls.Add(Me.cmb_accepted_day)
        Me.grp_inquiry.Controls.Add(Me.Label6)
        Me.grp_inquiry.Controls.Add(Me.cmb_accepted_month)
        Me.grp_inquiry.Controls.Add(Me.Label5)
        Me.grp_inquiry.Controls.Add(Me.cmb_accepted_year)
        Me.grp_inquiry.Controls.Add(Me.Label4)
        Me.grp_inquiry.Location = New System.Drawing.Point(12, 66)
        Me.grp_inquiry.Name = "grp_inquiry"
        Me.grp_inquiry.Size = New System.Drawing.Size(876, 110)
        Me.grp_inquiry.TabIndex = 9
        Me.grp_inquiry.TabStop = False
        Me.grp_inquiry.Text = "引合情報"
        '
        'Label4
        '
        Me.Label4.Location = New System.Drawing.Point(8, 22)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(74, 12)
        Me.Label4.TabIndex = 10
        Me.Label4.Text = "受付日"
        '
        'cmb_accepted_year
        '
        Me.cmb_accepted_year.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmb_accepted_year.Location = New System.Drawing.Point(88, 18)
        Me.cmb_accepted_year.Name = "cmb_accepted_year"
        Me.cmb_accepted_year.Size = New System.Drawing.Size(60, 20)
        Me.cmb_accepted_year.TabIndex = 11
        '
        'Label5
        '
        Me.Label5.Location = New System.Drawing.Point(154, 22)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(12, 12)
        Me.Label5.TabIndex = 12
        Me.Label5.Text = "年"
        '
        'cmb_accepted_month
        '
        Me.cmb_accepted_month.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmb_accepted_month.Items.AddRange(New Object() {"01", "02", "03", "04", "05", "06", "07", "08", "09", "10", "11", "12"})
        Me.cmb_accepted_month.Location = New System.Drawing.Point(168, 18)
        Me.cmb_accepted_month.Name = "cmb_accepted_month"
        Me.cmb_accepted_month.Size = New System.Drawing.Size(45, 20)
        Me.cmb_accepted_month.TabIndex = 13
        '
        'Label6
        '
        Me.Label6.Location = New System.Drawing.Point(219, 22)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(12, 12)
        Me.Label6.TabIndex = 14
        Me.Label6.Text = "月"
        '
        'cmb_accepted_day
        '
        Me.cmb_accepted_day.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmb_accepted_day.Items.AddRange(New Object() {"01", "02", "03", "04", "05", "06", "07", "08", "09", "10", "11", "12", "13", "14", "15", "16", "17", "18", "19", "20", "21", "22", "23", "24", "25", "26", "27", "28", "29", "30", "31"})
        Me.cmb_accepted_day.Location = New System.Drawing.Point(233, 18)
        Me.cmb_accepted_day.Name = "cmb_accepted_day"
        Me.cmb_accepted_day.Size = New System.Drawing.Size(45, 20)
        Me.cmb_accepted_day.TabIndex = 15
        '
        'Label7
        '
        Me.Label7.Location = New System.Drawing.Point(284, 22)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(12, 12)
        Me.Label7.TabIndex = 16
        Me.Label7.Text = "日"
        '
        'Label8
        '
        Me.Label8.Location = New System.Drawing.Point(380, 22)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(74, 12)
        Me.Label8.TabIndex = 17
        Me.Label8.Text = "受付担当者"
        '
        'cmb_receptionist
        '
        Me.cmb_receptionist.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmb_receptionist.Location = New System.Drawing.Point(460, 18)
        Me.cmb_receptionist.Name = "cmb_receptionist"
        Me.cmb_receptionist.Size = New System.Drawing.Size(130, 20)
        Me.cmb_receptionist.TabIndex = 18
        '
        'Label9
        '
        Me.Label9.Location = New System.Drawing.Point(620, 22)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(74, 12)
        Me.Label9.TabIndex = 19
        Me.Label9.Text = "営業担当者"
        '
        'cmb_salesman
        '
        Me.cmb_salesman.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmb_salesman.Location = New System.Drawing.Point(700, 18)
        Me.cmb_salesman.Name = "cmb_salesman"
        Me.cmb_salesman.Size = New System.Drawing.Size(130, 20)
        Me.cmb_salesman.TabIndex = 20
        '
        'Label10
        '
        Me.Label10.Location = New System.Drawing.Point(8, 50)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(74, 12)
        Me.Label10.TabIndex = 21
        Me.Label10.Text = "ランク"
        '
        'cmb_rank
        '
        Me.cmb_rank.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmb_rank.Location = New System.Drawing.Point(88, 46)
        Me.cmb_rank.Name = "cmb_rank"
        Me.cmb_rank.Size = New System.Drawing.Size(100, 20)
        Me.cmb_rank.TabIndex = 22
        '
        'Label11
        '
        Me.Label11.Location = New System.Drawing.Point(380, 50)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(74, 12)
        Me.Label11.TabIndex = 23
        Me.Label11.Text = "引合区分"
        '
        'cmb_inquiry_div
        '
        Me.cmb_inquiry_div.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmb_inquiry_div.Location = New System.Drawing.Point(460, 46)
        Me.cmb_inquiry_div.Name = "cmb_inquiry_div"
        Me.cmb_inquiry_div.Size = New System.Drawing.Size(130, 20)
        Me.cmb_inquiry_div.TabIndex = 24
        '
        'Label12
        '
        Me.Label12.Location = New System.Drawing.Point(620, 50)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(74, 12)
        Me.Label12.TabIndex = 25
        Me.Label12.Text = "工事形態"
        '
        'cmb_construction_form
        '
        Me.cmb_construction_form.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmb_construction_form.Location = New System.Drawing.Point(700, 46)
        Me.cmb_construction_form.Name = "cmb_construction_form"
        Me.cmb_construction_form.Size = New System.Drawing.Size(130, 20)
        Me.cmb_construction_form.TabIndex = 26
        '
        'Label13
        '
        Me.Label13.Location = New System.Drawing.Point(8, 78)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(74, 12)
        Me.Label13.TabIndex = 27
        Me.Label13.Text = "ステータス"
        '
        'cmb_status
        '
        Me.cmb_status.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmb_status.Items.AddRange(New Object() {"折衝中", "受注", "逸注", "中止", "延期"})
        Me.cmb_status.Location = New System.Drawing.Point(88, 74)
        Me.cmb_status.Name = "cmb_status"
        Me.cmb_status.Size = New System.Drawing.Size(100, 20)
        Me.cmb_status.TabIndex = 28
        '
        'grp_investigation
        '
        Me.grp_investigation.Controls.Add(Me.txt_investigation_memo)
        Me.grp_investigation.Controls.Add(Me.Label20)
        Me.grp_investigation.Controls.Add(Me.cmb_investigation_group)
        Me.grp_investigation.Controls.Add(Me.Label19)
        Me.grp_investigation.Controls.Add(Me.cmb_investigation_person)
        Me.grp_investigation.Controls.Add(Me.Label18)
        Me.grp_investigation.Controls.Add(Me.Label17)
        Me.grp_investigation.Controls.Add(Me.cmb_investigation_day)
        Me.grp_investigation.Controls.Add(Me.Label16)
        Me.grp_investigation.Controls.Add(Me.cmb_investigation_month)
        Me.grp_investigation.Controls.Add(Me.Label15)
        Me.grp_investigation.Controls.Add(Me.cmb_investigation_year)
        Me.grp_investigation.Controls.Add(Me.Label14)
        Me.grp_investigation.Location = New System.Drawing.Point(12, 182)
        Me.grp_investigation.Name = "grp_investigation"
        Me.grp_investigation.Size = New System.Drawing.Size(876, 80)
        Me.grp_investigation.TabIndex = 29
        Me.grp_investigation.TabStop = False
        Me.grp_investigation.Text = "現地調査"
        '
        'Label14
        '
        Me.Label14.Location = New System.Drawing.Point(8, 22)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(74, 12)
        Me.Label14.TabIndex = 30
        Me.Label14.Text = "調査日"
        '
        'cmb_investigation_year
        '
        Me.cmb_investigation_year.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmb_investigation_year.Location = New System.Drawing.Point(88, 18)
        Me.cmb_investigation_year.Name = "cmb_investigation_year"
        Me.cmb_investigation_year.Size = New System.Drawing.Size(60, 20)
        Me.cmb_investigation_year.TabIndex = 31
        '
        'Label15
        '
        Me.Label15.Location = New System.Drawing.Point(154, 22)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(12, 12)
        Me.Label15.TabIndex = 32
        Me.Label15.Text = "年"
        '
        'cmb_investigation_month
        '
        Me.cmb_investigation_month.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmb_investigation_month.Items.AddRange(New Object() {"01", "02", "03", "04", "05", "06", "07", "08", "09", "10", "11", "12"})
        Me.cmb_investigation_month.Location = New System.Drawing.Point(168, 18)
        Me.cmb_investigation_month.Name = "cmb_investigation_month"
        Me.cmb_investigation_month.Size = New System.Drawing.Size(45, 20)
        Me.cmb_investigation_month.TabIndex = 33
        '
        'Label16
        '
        Me.Label16.Location = New System.Drawing.Point(219, 22)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(12, 12)
        Me.Label16.TabIndex = 34
        Me.Label16.Text = "月"
        '
        'cmb_investigation_day
        '
        Me.cmb_investigation_day.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmb_investigation_day.Items.AddRange(New Object() {"01", "02", "03", "04", "05", "06", "07", "08", "09", "10", "11", "12", "13", "14", "15", "16", "17", "18", "19", "20", "21", "22", "23", "24", "25", "26", "27", "28", "29", "30", "31"})
        Me.cmb_investigation_day.Location = New System.Drawing.Point(233, 18)
        Me.cmb_investigation_day.Name = "cmb_investigation_day"
        Me.cmb_investigation_day.Size = New System.Drawing.Size(45, 20)
        Me.cmb_investigation_day.TabIndex = 35
        '
        'Label17
        '
        Me.Label17.Location = New System.Drawing.Point(284, 22)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(12, 12)
        Me.Label17.TabIndex = 36
        Me.Label17.Text = "日"
        '
        'Label18
        '
        Me.Label18.Location = New System.Drawing.Point(380, 22)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(74, 12)
        Me.Label18.TabIndex = 37
        Me.Label18.Text = "調査担当者"
        '
        'cmb_investigation_person
        '
        Me.cmb_investigation_person.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmb_investigation_person.Location = New System.Drawing.Point(460, 18)
        Me.cmb_investigation_person.Name = "cmb_investigation_person"
        Me.cmb_investigation_person.Size = New System.Drawing.Size(130, 20)
        Me.cmb_investigation_person.TabIndex = 38
        '
        'Label19
        '
        Me.Label19.Location = New System.Drawing.Point(620, 22)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(74, 12)
        Me.Label19.TabIndex = 39
        Me.Label19.Text = "グループ"
        '
        'cmb_investigation_group
        '
        Me.cmb_investigation_group.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmb_investigation_group.Location = New System.Drawing.Point(700, 18)
        Me.cmb_investigation_group.Name = "cmb_investigation_group"
        Me.cmb_investigation_group.Size = New System.Drawing.Size(130, 20)
        Me.cmb_investigation_group.TabIndex = 40
        '
        'Label20
        '
        Me.Label20.Location = New System.Drawing.Point(8, 50)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(74, 12)
        Me.Label20.TabIndex = 41
        Me.Label20.Text = "調査メモ"
        '
        'txt_investigation_memo
        '
        Me.txt_investigation_memo.Location = New System.Drawing.Point(88, 46)
        Me.txt_investigation_memo.Name = "txt_investigation_memo"
        Me.txt_investigation_memo.Size = New System.Drawing.Size(760, 19)
        Me.txt_investigation_memo.TabIndex = 42
        '
        'grp_estimate
        '
        Me.grp_estimate.Controls.Add(Me.btn_estimate)
        Me.grp_estimate.Controls.Add(Me.lbl_completion_expected_date)
        Me.grp_estimate.Controls.Add(Me.Label29)
        Me.grp_estimate.Controls.Add(Me.lbl_order_expected_date)
        Me.grp_estimate.Controls.Add(Me.Label28)
        Me.grp_estimate.Controls.Add(Me.lbl_gross_margin_rate)
        Me.grp_estimate.Controls.Add(Me.Label27)
        Me.grp_estimate.Controls.Add(Me.lbl_gross_margin)
        Me.grp_estimate.Controls.Add(Me.Label26)
        Me.grp_estimate.Controls.Add(Me.lbl_cost)
        Me.grp_estimate.Controls.Add(Me.Label25)
        Me.grp_estimate.Controls.Add(Me.lbl_estimate_money)
        Me.grp_estimate.Controls.Add(Me.Label24)
        Me.grp_estimate.Controls.Add(Me.lbl_construction_name)
        Me.grp_estimate.Controls.Add(Me.Label23)
        Me.grp_estimate.Controls.Add(Me.lbl_estimator)
        Me.grp_estimate.Controls.Add(Me.Label22)
        Me.grp_estimate.Controls.Add(Me.lbl_estimate_date)
        Me.grp_estimate.Controls.Add(Me.Label21)
        Me.grp_estimate.Location = New System.Drawing.Point(12, 268)
        Me.grp_estimate.Name = "grp_estimate"
        Me.grp_estimate.Size = New System.Drawing.Size(876, 150)
        Me.grp_estimate.TabIndex = 43
        Me.grp_estimate.TabStop = False
        Me.grp_estimate.Text = "見積情報"
        '
        'Label21
        '
        Me.Label21.Location = New System.Drawing.Point(8, 22)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(94, 12)
        Me.Label21.TabIndex = 44
        Me.Label21.Text = "見積日"
        '
        'lbl_estimate_date
        '
        Me.lbl_estimate_date.BackColor = System.Drawing.Color.White
        Me.lbl_estimate_date.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_estimate_date.Location = New System.Drawing.Point(108, 18)
        Me.lbl_estimate_date.Name = "lbl_estimate_date"
        Me.lbl_estimate_date.Size = New System.Drawing.Size(150, 19)
        Me.lbl_estimate_date.TabIndex = 45
        '
        'Label22
        '
        Me.Label22.Location = New System.Drawing.Point(8, 46)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(94, 12)
        Me.Label22.TabIndex = 46
        Me.Label22.Text = "見積担当者"
        '
        'lbl_estimator
        '
        Me.lbl_estimator.BackColor = System.Drawing.Color.White
        Me.lbl_estimator.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_estimator.Location = New System.Drawing.Point(108, 42)
        Me.lbl_estimator.Name = "lbl_estimator"
        Me.lbl_estimator.Size = New System.Drawing.Size(150, 19)
        Me.lbl_estimator.TabIndex = 47
        '
        'Label23
        '
        Me.Label23.Location = New System.Drawing.Point(8, 70)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(94, 12)
        Me.Label23.TabIndex = 48
        Me.Label23.Text = "工事名"
        '
        'lbl_construction_name
        '
        Me.lbl_construction_name.BackColor = System.Drawing.Color.White
        Me.lbl_construction_name.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_construction_name.Location = New System.Drawing.Point(108, 66)
        Me.lbl_construction_name.Name = "lbl_construction_name"
        Me.lbl_construction_name.Size = New System.Drawing.Size(150, 19)
        Me.lbl_construction_name.TabIndex = 49
        '
        'Label24
        '
        Me.Label24.Location = New System.Drawing.Point(8, 94)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(94, 12)
        Me.Label24.TabIndex = 50
        Me.Label24.Text = "見積金額"
        '
        'lbl_estimate_money
        '
        Me.lbl_estimate_money.BackColor = System.Drawing.Color.White
        Me.lbl_estimate_money.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_estimate_money.Location = New System.Drawing.Point(108, 90)
        Me.lbl_estimate_money.Name = "lbl_estimate_money"
        Me.lbl_estimate_money.Size = New System.Drawing.Size(150, 19)
        Me.lbl_estimate_money.TabIndex = 51
        '
        'Label25
        '
        Me.Label25.Location = New System.Drawing.Point(8, 118)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(94, 12)
        Me.Label25.TabIndex = 52
        Me.Label25.Text = "原価"
        '
        'lbl_cost
        '
        Me.lbl_cost.BackColor = System.Drawing.Color.White
        Me.lbl_cost.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_cost.Location = New System.Drawing.Point(108, 114)
        Me.lbl_cost.Name = "lbl_cost"
        Me.lbl_cost.Size = New System.Drawing.Size(150, 19)
        Me.lbl_cost.TabIndex = 53
        '
        'Label26
        '
        Me.Label26.Location = New System.Drawing.Point(368, 22)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(94, 12)
        Me.Label26.TabIndex = 54
        Me.Label26.Text = "粗利額"
        '
        'lbl_gross_margin
        '
        Me.lbl_gross_margin.BackColor = System.Drawing.Color.White
        Me.lbl_gross_margin.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_gross_margin.Location = New System.Drawing.Point(468, 18)
        Me.lbl_gross_margin.Name = "lbl_gross_margin"
        Me.lbl_gross_margin.Size = New System.Drawing.Size(150, 19)
        Me.lbl_gross_margin.TabIndex = 55
        '
        'Label27
        '
        Me.Label27.Location = New System.Drawing.Point(368, 46)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(94, 12)
        Me.Label27.TabIndex = 56
        Me.Label27.Text = "粗利率"
        '
        'lbl_gross_margin_rate
        '
        Me.lbl_gross_margin_rate.BackColor = System.Drawing.Color.White
        Me.lbl_gross_margin_rate.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_gross_margin_rate.Location = New System.Drawing.Point(468, 42)
        Me.lbl_gross_margin_rate.Name = "lbl_gross_margin_rate"
        Me.lbl_gross_margin_rate.Size = New System.Drawing.Size(150, 19)
        Me.lbl_gross_margin_rate.TabIndex = 57
        '
        'Label28
        '
        Me.Label28.Location = New System.Drawing.Point(368, 70)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(94, 12)
        Me.Label28.TabIndex = 58
        Me.Label28.Text = "受注予定日"
        '
        'lbl_order_expected_date
        '
        Me.lbl_order_expected_date.BackColor = System.Drawing.Color.White
        Me.lbl_order_expected_date.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_order_expected_date.Location = New System.Drawing.Point(468, 66)
        Me.lbl_order_expected_date.Name = "lbl_order_expected_date"
        Me.lbl_order_expected_date.Size = New System.Drawing.Size(150, 19)
        Me.lbl_order_expected_date.TabIndex = 59
        '
        'Label29
        '
        Me.Label29.Location = New System.Drawing.Point(368, 94)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(94, 12)
        Me.Label29.TabIndex = 60
        Me.Label29.Text = "工事完了予定日"
        '
        'lbl_completion_expected_date
        '
        Me.lbl_completion_expected_date.BackColor = System.Drawing.Color.White
        Me.lbl_completion_expected_date.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_completion_expected_date.Location = New System.Drawing.Point(468, 90)
        Me.lbl_completion_expected_date.Name = "lbl_completion_expected_date"
        Me.lbl_completion_expected_date.Size = New System.Drawing.Size(150, 19)
        Me.lbl_completion_expected_date.TabIndex = 61
        '
        'btn_estimate
        '
        Me.btn_estimate.BackColor = System.Drawing.Color.Gainsboro
        Me.btn_estimate.Location = New System.Drawing.Point(746, 118)
        Me.btn_estimate.Name = "btn_estimate"
        Me.btn_estimate.Size = New System.Drawing.Size(110, 24)
        Me.btn_estimate.TabIndex = 62
        Me.btn_estimate.Text = "見積情報登録"
        Me.btn_estimate.UseVisualStyleBackColor = False
        '
        'Label30
        '
        Me.Label30.Location = New System.Drawing.Point(12, 430)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(40, 12)
        Me.Label30.TabIndex = 63
        Me.Label30.Text = "メモ"
        '
        'btn_memo
        '
        Me.btn_memo.BackColor = System.Drawing.Color.Gainsboro
        Me.btn_memo.Location = New System.Drawing.Point(60, 426)
        Me.btn_memo.Name = "btn_memo"
        Me.btn_memo.Size = New System.Drawing.Size(110, 24)
        Me.btn_memo.TabIndex = 64
        Me.btn_memo.Text = "メモ登録"
        Me.btn_memo.UseVisualStyleBackColor = False
        '
        'dg_memo
        '
        Me.dg_memo.AllowUserToAddRows = False
        Me.dg_memo.AllowUserToDeleteRows = False
        Me.dg_memo.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dg_memo.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.col_memo_date, Me.col_memo, Me.col_next_action})
        Me.dg_memo.Location = New System.Drawing.Point(12, 454)
        Me.dg_memo.Name = "dg_memo"
        Me.dg_memo.ReadOnly = True
        Me.dg_memo.RowHeadersVisible = False
        Me.dg_memo.RowTemplate.Height = 21
        Me.dg_memo.Size = New System.Drawing.Size(876, 150)
        Me.dg_memo.TabIndex = 65
        '
        'col_memo_date
        '
        Me.col_memo_date.DataPropertyName = "INPUT_DATE"
        Me.col_memo_date.HeaderText = "日付"
        Me.col_memo_date.Name = "col_memo_date"
        Me.col_memo_date.ReadOnly = True
        Me.col_memo_date.Width = 90
        '
        'col_memo
        '
        Me.col_memo.DataPropertyName = "MEMO"
        Me.col_memo.HeaderText = "メモ"
        Me.col_memo.Name = "col_memo"
        Me.col_memo.ReadOnly = True
        Me.col_memo.Width = 300
        '
        'col_next_action
        '
        Me.col_next_action.DataPropertyName = "NEXT_ACTION"
        Me.col_next_action.HeaderText = "次回アクション"
        Me.col_next_action.Name = "col_next_action"
        Me.col_next_action.ReadOnly = True
        Me.col_next_action.Width = 200
        '
        'btn_appliance
        '
        Me.btn_appliance.BackColor = System.Drawing.Color.Gainsboro
        Me.btn_appliance.Location = New System.Drawing.Point(12, 616)
        Me.btn_appliance.Name = "btn_appliance"
        Me.btn_appliance.Size = New System.Drawing.Size(110, 28)
        Me.btn_appliance.TabIndex = 66
        Me.btn_appliance.Text = "機器情報"
        Me.btn_appliance.UseVisualStyleBackColor = False
        '
        'btn_trader
        '
        Me.btn_trader.BackColor = System.Drawing.Color.Gainsboro
        Me.btn_trader.Location = New System.Drawing.Point(130, 616)
        Me.btn_trader.Name = "btn_trader"
        Me.btn_trader.Size = New System.Drawing.Size(110, 28)
        Me.btn_trader.TabIndex = 67
        Me.btn_trader.Text = "協力業者"
        Me.btn_trader.UseVisualStyleBackColor = False
        '
        'btn_file
        '
        Me.btn_file.BackColor = System.Drawing.Color.Gainsboro
        Me.btn_file.Location = New System.Drawing.Point(248, 616)
        Me.btn_file.Name = "btn_file"
        Me.btn_file.Size = New System.Drawing.Size(110, 28)
        Me.btn_file.TabIndex = 68
        Me.btn_file.Text = "関連ファイル"
        Me.btn_file.UseVisualStyleBackColor = False
        '
        'btn_regist
        '
        Me.btn_regist.BackColor = System.Drawing.Color.Gainsboro
        Me.btn_regist.Location = New System.Drawing.Point(658, 660)
        Me.btn_regist.Name = "btn_regist"
        Me.btn_regist.Size = New System.Drawing.Size(110, 28)
        Me.btn_regist.TabIndex = 69
        Me.btn_regist.Text = "登録"
        Me.btn_regist.UseVisualStyleBackColor = False
        '
        'btn_cancel
        '
        Me.btn_cancel.BackColor = System.Drawing.Color.Gainsboro
        Me.btn_cancel.Location = New System.Drawing.Point(778, 660)
        Me.btn_cancel.Name = "btn_cancel"
        Me.btn_cancel.Size = New System.Drawing.Size(110, 28)
        Me.btn_cancel.TabIndex = 70
        Me.btn_cancel.Text = "閉じる"
        Me.btn_cancel.UseVisualStyleBackColor = False
        '
        'frm_inquiry_edit
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(900, 700)
        Me.Controls.Add(Me.btn_cancel)
        Me.Controls.Add(Me.btn_regist)
        Me.Controls.Add(Me.btn_file)
        Me.Controls.Add(Me.btn_trader)
        Me.Controls.Add(Me.btn_appliance)
        Me.Controls.Add(Me.dg_memo)
        Me.Controls.Add(Me.btn_memo)
        Me.Controls.Add(Me.Label30)
        Me.Controls.Add(Me.grp_estimate)
        Me.Controls.Add(Me.grp_investigation)
        Me.Controls.Add(Me.grp_inquiry)
        Me.Controls.Add(Me.btn_inquiry_view)
        Me.Controls.Add(Me.btn_customer_info)
        Me.Controls.Add(Me.lbl_house_name)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.lbl_phone)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.lbl_coustomer_name)
        Me.Controls.Add(Me.Label1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frm_inquiry_edit"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "営業情報（折衝中）"
        CType(Me.dg_memo, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grp_inquiry.ResumeLayout(False)
        Me.grp_inquiry.PerformLayout()
        Me.grp_investigation.ResumeLayout(False)
        Me.grp_investigation.PerformLayout()
        Me.grp_estimate.ResumeLayout(False)
        Me.grp_estimate.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents lbl_coustomer_name As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents lbl_phone As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents lbl_house_name As System.Windows.Forms.Label
    Friend WithEvents btn_customer_info As System.Windows.Forms.Button
    Friend WithEvents btn_inquiry_view As System.Windows.Forms.Button
    Friend WithEvents grp_inquiry As System.Windows.Forms.GroupBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents cmb_accepted_year As System.Windows.Forms.ComboBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents cmb_accepted_month As System.Windows.Forms.ComboBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents cmb_accepted_day As System.Windows.Forms.ComboBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents cmb_receptionist As System.Windows.Forms.ComboBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents cmb_salesman As System.Windows.Forms.ComboBox
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents cmb_rank As System.Windows.Forms.ComboBox
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents cmb_inquiry_div As System.Windows.Forms.ComboBox
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents cmb_construction_form As System.Windows.Forms.ComboBox
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents cmb_status As System.Windows.Forms.ComboBox
    Friend WithEvents grp_investigation As System.Windows.Forms.GroupBox
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents cmb_investigation_year As System.Windows.Forms.ComboBox
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents cmb_investigation_month As System.Windows.Forms.ComboBox
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents cmb_investigation_day As System.Windows.Forms.ComboBox
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents cmb_investigation_person As System.Windows.Forms.ComboBox
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents cmb_investigation_group As System.Windows.Forms.ComboBox
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents txt_investigation_memo As System.Windows.Forms.TextBox
    Friend WithEvents grp_estimate As System.Windows.Forms.GroupBox
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents lbl_estimate_date As System.Windows.Forms.Label
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents lbl_estimator As System.Windows.Forms.Label
    Friend WithEvents Label23 As System.Windows.Forms.Label
    Friend WithEvents lbl_construction_name As System.Windows.Forms.Label
    Friend WithEvents Label24 As System.Windows.Forms.Label
    Friend WithEvents lbl_estimate_money As System.Windows.Forms.Label
    Friend WithEvents Label25 As System.Windows.Forms.Label
    Friend WithEvents lbl_cost As System.Windows.Forms.Label
    Friend WithEvents Label26 As System.Windows.Forms.Label
    Friend WithEvents lbl_gross_margin As System.Windows.Forms.Label
    Friend WithEvents Label27 As System.Windows.Forms.Label
    Friend WithEvents lbl_gross_margin_rate As System.Windows.Forms.Label
    Friend WithEvents Label28 As System.Windows.Forms.Label
    Friend WithEvents lbl_order_expected_date As System.Windows.Forms.Label
    Friend WithEvents Label29 As System.Windows.Forms.Label
    Friend WithEvents lbl_completion_expected_date As System.Windows.Forms.Label
    Friend WithEvents btn_estimate As System.Windows.Forms.Button
    Friend WithEvents Label30 As System.Windows.Forms.Label
    Friend WithEvents btn_memo As System.Windows.Forms.Button
    Friend WithEvents dg_memo As System.Windows.Forms.DataGridView
    Friend WithEvents col_memo_date As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents col_memo As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents col_next_action As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents btn_appliance As System.Windows.Forms.Button
    Friend WithEvents btn_trader As System.Windows.Forms.Button
    Friend WithEvents btn_file As System.Windows.Forms.Button
    Friend WithEvents btn_regist As System.Windows.Forms.Button
    Friend WithEvents btn_cancel As System.Windows.Forms.Button
End Class
