<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frm_inquiry_view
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
        Me.lbl_customer_name = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.lbl_phone = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.lbl_house_name = New System.Windows.Forms.Label
        Me.btn_customer_info = New System.Windows.Forms.Button
        Me.grp_inquiry = New System.Windows.Forms.GroupBox
        Me.Label4 = New System.Windows.Forms.Label
        Me.lbl_accepted_date = New System.Windows.Forms.Label
        Me.Label5 = New System.Windows.Forms.Label
        Me.lbl_receptionist = New System.Windows.Forms.Label
        Me.Label6 = New System.Windows.Forms.Label
        Me.lbl_salesman = New System.Windows.Forms.Label
        Me.Label7 = New System.Windows.Forms.Label
        Me.lbl_rank = New System.Windows.Forms.Label
        Me.Label8 = New System.Windows.Forms.Label
        Me.lbl_inquiry_div = New System.Windows.Forms.Label
        Me.Label9 = New System.Windows.Forms.Label
        Me.lbl_construction_form = New System.Windows.Forms.Label
        Me.Label10 = New System.Windows.Forms.Label
        Me.lbl_status = New System.Windows.Forms.Label
        Me.Label11 = New System.Windows.Forms.Label
        Me.lbl_introducer = New System.Windows.Forms.Label
        Me.grp_estimate = New System.Windows.Forms.GroupBox
        Me.Label12 = New System.Windows.Forms.Label
        Me.lbl_estimate_date = New System.Windows.Forms.Label
        Me.Label13 = New System.Windows.Forms.Label
        Me.lbl_estimator = New System.Windows.Forms.Label
        Me.Label14 = New System.Windows.Forms.Label
        Me.lbl_construction_name = New System.Windows.Forms.Label
        Me.Label15 = New System.Windows.Forms.Label
        Me.lbl_estimate_money = New System.Windows.Forms.Label
        Me.Label16 = New System.Windows.Forms.Label
        Me.lbl_cost = New System.Windows.Forms.Label
        Me.Label17 = New System.Windows.Forms.Label
        Me.lbl_gross_margin = New System.Windows.Forms.Label
        Me.Label18 = New System.Windows.Forms.Label
        Me.lbl_gross_margin_rate = New System.Windows.Forms.Label
        Me.Label19 = New System.Windows.Forms.Label
        Me.lbl_order_expected_date = New System.Windows.Forms.Label
        Me.Label20 = New System.Windows.Forms.Label
        Me.lbl_completion_expected_date = New System.Windows.Forms.Label
        Me.Label21 = New System.Windows.Forms.Label
        Me.dg_memo = New System.Windows.Forms.DataGridView
        Me.col_memo_date = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.col_memo = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.col_next_action = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.btn_close = New System.Windows.Forms.Button
        CType(Me.dg_memo, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grp_inquiry.SuspendLayout()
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
        'lbl_customer_name
        '
        Me.lbl_customer_name.BackColor = System.Drawing.Color.White
        Me.lbl_customer_name.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_customer_name.Location = New System.Drawing.Point(72, 10)
        Me.lbl_customer_name.Name = "lbl_customer_name"
        Me.lbl_customer_name.Size = New System.Drawing.Size(200, 19)
        Me.lbl_customer_name.TabIndex = 2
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
        Me.btn_customer_info.Text = "顧客情報表示"
        Me.btn_customer_info.UseVisualStyleBackColor = False
        '
        'grp_inquiry
        '
        Me.grp_inquiry.Controls.Add(Me.lbl_introducer)
        Me.grp_inquiry.Controls.Add(Me.Label11)
        Me.grp_inquiry.Controls.Add(Me.lbl_status)
        Me.grp_inquiry.Controls.Add(Me.Label10)
        Me.grp_inquiry.Controls.Add(Me.lbl_construction_form)
        Me.grp_inquiry.Controls.Add(Me.Label9)
        Me.grp_inquiry.Controls.Add(Me.lbl_inquiry_div)
        Me.grp_inquiry.Controls.Add(Me.Label8)
        Me.grp_inquiry.Controls.Add(Me.lbl_rank)
        Me.grp_inquiry.Controls.Add(Me.Label7)
        Me.grp_inquiry.Controls.Add(Me.lbl_salesman)
        Me.grp_inquiry.Controls.Add(Me.Label6)
        Me.grp_inquiry.Controls.Add(Me.lbl_receptionist)
        Me.grp_inquiry.Controls.Add(Me.Label5)
        Me.grp_inquiry.Controls.Add(Me.lbl_accepted_date)
        Me.grp_inquiry.Controls.Add(Me.Label4)
        Me.grp_inquiry.Location = New System.Drawing.Point(12, 66)
        Me.grp_inquiry.Name = "grp_inquiry"
        Me.grp_inquiry.Size = New System.Drawing.Size(876, 112)
        Me.grp_inquiry.TabIndex = 8
        Me.grp_inquiry.TabStop = False
        Me.grp_inquiry.Text = "引合情報"
        '
        'Label4
        '
        Me.Label4.Location = New System.Drawing.Point(8, 22)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(74, 12)
        Me.Label4.TabIndex = 9
        Me.Label4.Text = "受付日"
        '
        'lbl_accepted_date
        '
        Me.lbl_accepted_date.BackColor = System.Drawing.Color.White
        Me.lbl_accepted_date.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_accepted_date.Location = New System.Drawing.Point(88, 18)
        Me.lbl_accepted_date.Name = "lbl_accepted_date"
        Me.lbl_accepted_date.Size = New System.Drawing.Size(150, 19)
        Me.lbl_accepted_date.TabIndex = 10
        '
        'Label5
        '
        Me.Label5.Location = New System.Drawing.Point(300, 22)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(74, 12)
        Me.Label5.TabIndex = 11
        Me.Label5.Text = "受付担当者"
        '
        'lbl_receptionist
        '
        Me.lbl_receptionist.BackColor = System.Drawing.Color.White
        Me.lbl_receptionist.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_receptionist.Location = New System.Drawing.Point(380, 18)
        Me.lbl_receptionist.Name = "lbl_receptionist"
        Me.lbl_receptionist.Size = New System.Drawing.Size(150, 19)
        Me.lbl_receptionist.TabIndex = 12
        '
        'Label6
        '
        Me.Label6.Location = New System.Drawing.Point(590, 22)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(74, 12)
        Me.Label6.TabIndex = 13
        Me.Label6.Text = "営業担当者"
        '
        'lbl_salesman
        '
        Me.lbl_salesman.BackColor = System.Drawing.Color.White
        Me.lbl_salesman.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_salesman.Location = New System.Drawing.Point(670, 18)
        Me.lbl_salesman.Name = "lbl_salesman"
        Me.lbl_salesman.Size = New System.Drawing.Size(150, 19)
        Me.lbl_salesman.TabIndex = 14
        '
        'Label7
        '
        Me.Label7.Location = New System.Drawing.Point(8, 50)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(74, 12)
        Me.Label7.TabIndex = 15
        Me.Label7.Text = "ランク"
        '
        'lbl_rank
        '
        Me.lbl_rank.BackColor = System.Drawing.Color.White
        Me.lbl_rank.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_rank.Location = New System.Drawing.Point(88, 46)
        Me.lbl_rank.Name = "lbl_rank"
        Me.lbl_rank.Size = New System.Drawing.Size(150, 19)
        Me.lbl_rank.TabIndex = 16
        '
        'Label8
        '
        Me.Label8.Location = New System.Drawing.Point(300, 50)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(74, 12)
        Me.Label8.TabIndex = 17
        Me.Label8.Text = "引合区分"
        '
        'lbl_inquiry_div
        '
        Me.lbl_inquiry_div.BackColor = System.Drawing.Color.White
        Me.lbl_inquiry_div.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_inquiry_div.Location = New System.Drawing.Point(380, 46)
        Me.lbl_inquiry_div.Name = "lbl_inquiry_div"
        Me.lbl_inquiry_div.Size = New System.Drawing.Size(150, 19)
        Me.lbl_inquiry_div.TabIndex = 18
        '
        'Label9
        '
        Me.Label9.Location = New System.Drawing.Point(590, 50)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(74, 12)
        Me.Label9.TabIndex = 19
        Me.Label9.Text = "工事形態"
        '
        'lbl_construction_form
        '
        Me.lbl_construction_form.BackColor = System.Drawing.Color.White
        Me.lbl_construction_form.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_construction_form.Location = New System.Drawing.Point(670, 46)
        Me.lbl_construction_form.Name = "lbl_construction_form"
        Me.lbl_construction_form.Size = New System.Drawing.Size(150, 19)
        Me.lbl_construction_form.TabIndex = 20
        '
        'Label10
        '
        Me.Label10.Location = New System.Drawing.Point(8, 78)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(74, 12)
        Me.Label10.TabIndex = 21
        Me.Label10.Text = "ステータス"
        '
        'lbl_status
        '
        Me.lbl_status.BackColor = System.Drawing.Color.White
        Me.lbl_status.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_status.Location = New System.Drawing.Point(88, 74)
        Me.lbl_status.Name = "lbl_status"
        Me.lbl_status.Size = New System.Drawing.Size(150, 19)
        Me.lbl_status.TabIndex = 22
        '
        'Label11
        '
        Me.Label11.Location = New System.Drawing.Point(300, 78)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(74, 12)
        Me.Label11.TabIndex = 23
        Me.Label11.Text = "紹介者"
        '
        'lbl_introducer
        '
        Me.lbl_introducer.BackColor = System.Drawing.Color.White
        Me.lbl_introducer.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_introducer.Location = New System.Drawing.Point(380, 74)
        Me.lbl_introducer.Name = "lbl_introducer"
        Me.lbl_introducer.Size = New System.Drawing.Size(150, 19)
        Me.lbl_introducer.TabIndex = 24
        '
        'grp_estimate
        '
        Me.grp_estimate.Controls.Add(Me.lbl_completion_expected_date)
        Me.grp_estimate.Controls.Add(Me.Label20)
        Me.grp_estimate.Controls.Add(Me.lbl_order_expected_date)
        Me.grp_estimate.Controls.Add(Me.Label19)
        Me.grp_estimate.Controls.Add(Me.lbl_gross_margin_rate)
        Me.grp_estimate.Controls.Add(Me.Label18)
        Me.grp_estimate.Controls.Add(Me.lbl_gross_margin)
        Me.grp_estimate.Controls.Add(Me.Label17)
        Me.grp_estimate.Controls.Add(Me.lbl_cost)
        Me.grp_estimate.Controls.Add(Me.Label16)
        Me.grp_estimate.Controls.Add(Me.lbl_estimate_money)
        Me.grp_estimate.Controls.Add(Me.Label15)
        Me.grp_estimate.Controls.Add(Me.lbl_construction_name)
        Me.grp_estimate.Controls.Add(Me.Label14)
        Me.grp_estimate.Controls.Add(Me.lbl_estimator)
        Me.grp_estimate.Controls.Add(Me.Label13)
        Me.grp_estimate.Controls.Add(Me.lbl_estimate_date)
        Me.grp_estimate.Controls.Add(Me.Label12)
        Me.grp_estimate.Location = New System.Drawing.Point(12, 184)
        Me.grp_estimate.Name = "grp_estimate"
        Me.grp_estimate.Size = New System.Drawing.Size(876, 150)
        Me.grp_estimate.TabIndex = 25
        Me.grp_estimate.TabStop = False
        Me.grp_estimate.Text = "見積情報"
        '
        'Label12
        '
        Me.Label12.Location = New System.Drawing.Point(8, 22)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(94, 12)
        Me.Label12.TabIndex = 26
        Me.Label12.Text = "見積日"
        '
        'lbl_estimate_date
        '
        Me.lbl_estimate_date.BackColor = System.Drawing.Color.White
        Me.lbl_estimate_date.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_estimate_date.Location = New System.Drawing.Point(108, 18)
        Me.lbl_estimate_date.Name = "lbl_estimate_date"
        Me.lbl_estimate_date.Size = New System.Drawing.Size(150, 19)
        Me.lbl_estimate_date.TabIndex = 27
        '
        'Label13
        '
        Me.Label13.Location = New System.Drawing.Point(8, 46)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(94, 12)
        Me.Label13.TabIndex = 28
        Me.Label13.Text = "見積担当者"
        '
        'lbl_estimator
        '
        Me.lbl_estimator.BackColor = System.Drawing.Color.White
        Me.lbl_estimator.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_estimator.Location = New System.Drawing.Point(108, 42)
        Me.lbl_estimator.Name = "lbl_estimator"
        Me.lbl_estimator.Size = New System.Drawing.Size(150, 19)
        Me.lbl_estimator.TabIndex = 29
        '
        'Label14
        '
        Me.Label14.Location = New System.Drawing.Point(8, 70)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(94, 12)
        Me.Label14.TabIndex = 30
        Me.Label14.Text = "工事名"
        '
        'lbl_construction_name
        '
        Me.lbl_construction_name.BackColor = System.Drawing.Color.White
        Me.lbl_construction_name.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_construction_name.Location = New System.Drawing.Point(108, 66)
        Me.lbl_construction_name.Name = "lbl_construction_name"
        Me.lbl_construction_name.Size = New System.Drawing.Size(150, 19)
        Me.lbl_construction_name.TabIndex = 31
        '
        'Label15
        '
        Me.Label15.Location = New System.Drawing.Point(8, 94)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(94, 12)
        Me.Label15.TabIndex = 32
        Me.Label15.Text = "見積金額"
        '
        'lbl_estimate_money
        '
        Me.lbl_estimate_money.BackColor = System.Drawing.Color.White
        Me.lbl_estimate_money.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_estimate_money.Location = New System.Drawing.Point(108, 90)
        Me.lbl_estimate_money.Name = "lbl_estimate_money"
        Me.lbl_estimate_money.Size = New System.Drawing.Size(150, 19)
        Me.lbl_estimate_money.TabIndex = 33
        '
        'Label16
        '
        Me.Label16.Location = New System.Drawing.Point(8, 118)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(94, 12)
        Me.Label16.TabIndex = 34
        Me.Label16.Text = "原価"
        '
        'lbl_cost
        '
        Me.lbl_cost.BackColor = System.Drawing.Color.White
        Me.lbl_cost.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_cost.Location = New System.Drawing.Point(108, 114)
        Me.lbl_cost.Name = "lbl_cost"
        Me.lbl_cost.Size = New System.Drawing.Size(150, 19)
        Me.lbl_cost.TabIndex = 35
        '
        'Label17
        '
        Me.Label17.Location = New System.Drawing.Point(368, 22)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(94, 12)
        Me.Label17.TabIndex = 36
        Me.Label17.Text = "粗利額"
        '
        'lbl_gross_margin
        '
        Me.lbl_gross_margin.BackColor = System.Drawing.Color.White
        Me.lbl_gross_margin.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_gross_margin.Location = New System.Drawing.Point(468, 18)
        Me.lbl_gross_margin.Name = "lbl_gross_margin"
        Me.lbl_gross_margin.Size = New System.Drawing.Size(150, 19)
        Me.lbl_gross_margin.TabIndex = 37
        '
        'Label18
        '
        Me.Label18.Location = New System.Drawing.Point(368, 46)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(94, 12)
        Me.Label18.TabIndex = 38
        Me.Label18.Text = "粗利率"
        '
        'lbl_gross_margin_rate
        '
        Me.lbl_gross_margin_rate.BackColor = System.Drawing.Color.White
        Me.lbl_gross_margin_rate.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_gross_margin_rate.Location = New System.Drawing.Point(468, 42)
        Me.lbl_gross_margin_rate.Name = "lbl_gross_margin_rate"
        Me.lbl_gross_margin_rate.Size = New System.Drawing.Size(150, 19)
        Me.lbl_gross_margin_rate.TabIndex = 39
        '
        'Label19
        '
        Me.Label19.Location = New System.Drawing.Point(368, 70)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(94, 12)
        Me.Label19.TabIndex = 40
        Me.Label19.Text = "受注予定日"
        '
        'lbl_order_expected_date
        '
        Me.lbl_order_expected_date.BackColor = System.Drawing.Color.White
        Me.lbl_order_expected_date.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_order_expected_date.Location = New System.Drawing.Point(468, 66)
        Me.lbl_order_expected_date.Name = "lbl_order_expected_date"
        Me.lbl_order_expected_date.Size = New System.Drawing.Size(150, 19)
        Me.lbl_order_expected_date.TabIndex = 41
        '
        'Label20
        '
        Me.Label20.Location = New System.Drawing.Point(368, 94)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(94, 12)
        Me.Label20.TabIndex = 42
        Me.Label20.Text = "工事完了予定日"
        '
        'lbl_completion_expected_date
        '
        Me.lbl_completion_expected_date.BackColor = System.Drawing.Color.White
        Me.lbl_completion_expected_date.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_completion_expected_date.Location = New System.Drawing.Point(468, 90)
        Me.lbl_completion_expected_date.Name = "lbl_completion_expected_date"
        Me.lbl_completion_expected_date.Size = New System.Drawing.Size(150, 19)
        Me.lbl_completion_expected_date.TabIndex = 43
        '
        'Label21
        '
        Me.Label21.Location = New System.Drawing.Point(12, 344)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(40, 12)
        Me.Label21.TabIndex = 44
        Me.Label21.Text = "メモ"
        '
        'dg_memo
        '
        Me.dg_memo.AllowUserToAddRows = False
        Me.dg_memo.AllowUserToDeleteRows = False
        Me.dg_memo.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dg_memo.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.col_memo_date, Me.col_memo, Me.col_next_action})
        Me.dg_memo.Location = New System.Drawing.Point(12, 360)
        Me.dg_memo.Name = "dg_memo"
        Me.dg_memo.ReadOnly = True
        Me.dg_memo.RowHeadersVisible = False
        Me.dg_memo.RowTemplate.Height = 21
        Me.dg_memo.Size = New System.Drawing.Size(876, 150)
        Me.dg_memo.TabIndex = 45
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
        'btn_close
        '
        Me.btn_close.BackColor = System.Drawing.Color.Gainsboro
        Me.btn_close.Location = New System.Drawing.Point(778, 520)
        Me.btn_close.Name = "btn_close"
        Me.btn_close.Size = New System.Drawing.Size(110, 28)
        Me.btn_close.TabIndex = 46
        Me.btn_close.Text = "閉じる"
        Me.btn_close.UseVisualStyleBackColor = False
        '
        'frm_inquiry_view
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(900, 560)
        Me.Controls.Add(Me.btn_close)
        Me.Controls.Add(Me.dg_memo)
        Me.Controls.Add(Me.Label21)
        Me.Controls.Add(Me.grp_estimate)
        Me.Controls.Add(Me.grp_inquiry)
        Me.Controls.Add(Me.btn_customer_info)
        Me.Controls.Add(Me.lbl_house_name)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.lbl_phone)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.lbl_customer_name)
        Me.Controls.Add(Me.Label1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frm_inquiry_view"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "引合情報表示"
        CType(Me.dg_memo, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grp_inquiry.ResumeLayout(False)
        Me.grp_inquiry.PerformLayout()
        Me.grp_estimate.ResumeLayout(False)
        Me.grp_estimate.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents lbl_customer_name As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents lbl_phone As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents lbl_house_name As System.Windows.Forms.Label
    Friend WithEvents btn_customer_info As System.Windows.Forms.Button
    Friend WithEvents grp_inquiry As System.Windows.Forms.GroupBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents lbl_accepted_date As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents lbl_receptionist As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents lbl_salesman As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents lbl_rank As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents lbl_inquiry_div As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents lbl_construction_form As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents lbl_status As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents lbl_introducer As System.Windows.Forms.Label
    Friend WithEvents grp_estimate As System.Windows.Forms.GroupBox
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents lbl_estimate_date As System.Windows.Forms.Label
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents lbl_estimator As System.Windows.Forms.Label
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents lbl_construction_name As System.Windows.Forms.Label
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents lbl_estimate_money As System.Windows.Forms.Label
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents lbl_cost As System.Windows.Forms.Label
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents lbl_gross_margin As System.Windows.Forms.Label
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents lbl_gross_margin_rate As System.Windows.Forms.Label
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents lbl_order_expected_date As System.Windows.Forms.Label
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents lbl_completion_expected_date As System.Windows.Forms.Label
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents dg_memo As System.Windows.Forms.DataGridView
    Friend WithEvents col_memo_date As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents col_memo As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents col_next_action As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents btn_close As System.Windows.Forms.Button
End Class
