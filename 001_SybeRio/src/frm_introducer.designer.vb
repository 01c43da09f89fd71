<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frm_introducer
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

    'Windows フォーム デザイナーで必要です。
    Private components As System.ComponentModel.IContainer

    Friend WithEvents btn_regist As System.Windows.Forms.Button
    Friend WithEvents btn_cancel As System.Windows.Forms.Button
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents lbl_address1 As System.Windows.Forms.Label
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents Label23 As System.Windows.Forms.Label
    Friend WithEvents Label24 As System.Windows.Forms.Label
    Friend WithEvents Label25 As System.Windows.Forms.Label
    Friend WithEvents Label26 As System.Windows.Forms.Label
    Friend WithEvents txt_intr_zip_bottom As LimitTextBox
    Friend WithEvents txt_intr_zip_top As LimitTextBox
    Friend WithEvents txt_intr_name_kana As LimitTextBox
    Friend WithEvents txt_intr_name As System.Windows.Forms.TextBox
    Friend WithEvents txt_intr_address2 As System.Windows.Forms.TextBox
    Friend WithEvents txt_intr_address1 As System.Windows.Forms.TextBox
    Friend WithEvents txt_intr_fax_bottom As LimitTextBox
    Friend WithEvents txt_intr_fax_middle As LimitTextBox
    Friend WithEvents txt_intr_fax_top As LimitTextBox
    Friend WithEvents txt_intr_mobile_bottom As LimitTextBox
    Friend WithEvents txt_intr_mobile_middle As LimitTextBox
    Friend WithEvents txt_intr_mobile_top As LimitTextBox
    Friend WithEvents txt_intr_phone_bottom As LimitTextBox
    Friend WithEvents txt_intr_phone_middle As LimitTextBox
    Friend WithEvents txt_intr_phone_top As LimitTextBox
    Friend WithEvents txt_intr_memo As System.Windows.Forms.TextBox
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents btn_intr_zip_search As System.Windows.Forms.Button
    Friend WithEvents group_job As System.Windows.Forms.GroupBox
    Friend WithEvents txt_job_mail_bottom As LimitTextBox
    Friend WithEvents txt_job_mail_top As LimitTextBox
    Friend WithEvents txt_job_fax_bottom As LimitTextBox
    Friend WithEvents txt_job_fax_middle As LimitTextBox
    Friend WithEvents txt_job_fax_top As LimitTextBox
    Friend WithEvents txt_job_direct_bottom As LimitTextBox
    Friend WithEvents txt_job_direct_middle As LimitTextBox
    Friend WithEvents txt_job_direct_top As LimitTextBox
    Friend WithEvents txt_job_phone_bottom As LimitTextBox
    Friend WithEvents txt_job_phone_middle As LimitTextBox
    Friend WithEvents txt_job_phone_top As LimitTextBox
    Friend WithEvents txt_job_zip_bottom As LimitTextBox
    Friend WithEvents txt_job_zip_top As LimitTextBox
    Friend WithEvents Label46 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents txt_job_memo As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents txt_job_address2 As System.Windows.Forms.TextBox
    Friend WithEvents Label61 As System.Windows.Forms.Label
    Friend WithEvents btn_job_zip_search As System.Windows.Forms.Button
    Friend WithEvents cmb_job As System.Windows.Forms.ComboBox
    Friend WithEvents Label32 As System.Windows.Forms.Label
    Friend WithEvents txt_post As System.Windows.Forms.TextBox
    Friend WithEvents txt_section As System.Windows.Forms.TextBox
    Friend WithEvents Label33 As System.Windows.Forms.Label
    Friend WithEvents txt_company_name As System.Windows.Forms.TextBox
    Friend WithEvents Label29 As System.Windows.Forms.Label
    Friend WithEvents Label39 As System.Windows.Forms.Label
    Friend WithEvents Label34 As System.Windows.Forms.Label
    Friend WithEvents Label30 As System.Windows.Forms.Label
    Friend WithEvents Label31 As System.Windows.Forms.Label
    Friend WithEvents Label35 As System.Windows.Forms.Label
    Friend WithEvents Label36 As System.Windows.Forms.Label
    Friend WithEvents txt_job_address1 As System.Windows.Forms.TextBox
    Friend WithEvents Label37 As System.Windows.Forms.Label
    Friend WithEvents Label40 As System.Windows.Forms.Label
    Friend WithEvents Label43 As System.Windows.Forms.Label
    Friend WithEvents Label38 As System.Windows.Forms.Label
    Friend WithEvents Label42 As System.Windows.Forms.Label
    Friend WithEvents Label41 As System.Windows.Forms.Label
    Friend WithEvents Label45 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents txt_intr_customer_cd As LimitTextBox
    Friend WithEvents txt_select_kana As LimitTextBox
    Friend WithEvents btn_select_kana As System.Windows.Forms.Button
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents txt_select_name As System.Windows.Forms.TextBox
    Friend WithEvents btn_select_name As System.Windows.Forms.Button
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label27 As System.Windows.Forms.Label
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.btn_regist = New System.Windows.Forms.Button
        Me.btn_cancel = New System.Windows.Forms.Button
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.txt_select_kana = New SybeRio.LimitTextBox
        Me.btn_select_kana = New System.Windows.Forms.Button
        Me.Label6 = New System.Windows.Forms.Label
        Me.txt_select_name = New System.Windows.Forms.TextBox
        Me.btn_select_name = New System.Windows.Forms.Button
        Me.Label5 = New System.Windows.Forms.Label
        Me.txt_intr_customer_cd = New SybeRio.LimitTextBox
        Me.Label4 = New System.Windows.Forms.Label
        Me.btn_intr_zip_search = New System.Windows.Forms.Button
        Me.txt_intr_memo = New System.Windows.Forms.TextBox
        Me.Label21 = New System.Windows.Forms.Label
        Me.Label10 = New System.Windows.Forms.Label
        Me.txt_intr_fax_bottom = New SybeRio.LimitTextBox
        Me.txt_intr_fax_middle = New SybeRio.LimitTextBox
        Me.txt_intr_fax_top = New SybeRio.LimitTextBox
        Me.txt_intr_mobile_bottom = New SybeRio.LimitTextBox
        Me.txt_intr_mobile_middle = New SybeRio.LimitTextBox
        Me.txt_intr_mobile_top = New SybeRio.LimitTextBox
        Me.txt_intr_phone_bottom = New SybeRio.LimitTextBox
        Me.txt_intr_phone_middle = New SybeRio.LimitTextBox
        Me.txt_intr_phone_top = New SybeRio.LimitTextBox
        Me.txt_intr_address2 = New System.Windows.Forms.TextBox
        Me.txt_intr_address1 = New System.Windows.Forms.TextBox
        Me.txt_intr_name_kana = New SybeRio.LimitTextBox
        Me.txt_intr_name = New System.Windows.Forms.TextBox
        Me.txt_intr_zip_bottom = New SybeRio.LimitTextBox
        Me.txt_intr_zip_top = New SybeRio.LimitTextBox
        Me.Label14 = New System.Windows.Forms.Label
        Me.Label15 = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.Label17 = New System.Windows.Forms.Label
        Me.Label18 = New System.Windows.Forms.Label
        Me.Label19 = New System.Windows.Forms.Label
        Me.Label20 = New System.Windows.Forms.Label
        Me.lbl_address1 = New System.Windows.Forms.Label
        Me.Label22 = New System.Windows.Forms.Label
        Me.Label23 = New System.Windows.Forms.Label
        Me.Label24 = New System.Windows.Forms.Label
        Me.Label25 = New System.Windows.Forms.Label
        Me.Label26 = New System.Windows.Forms.Label
        Me.Label27 = New System.Windows.Forms.Label
        Me.group_job = New System.Windows.Forms.GroupBox
        Me.txt_job_mail_bottom = New SybeRio.LimitTextBox
        Me.txt_job_mail_top = New SybeRio.LimitTextBox
        Me.txt_job_fax_bottom = New SybeRio.LimitTextBox
        Me.txt_job_fax_middle = New SybeRio.LimitTextBox
        Me.txt_job_fax_top = New SybeRio.LimitTextBox
        Me.txt_job_direct_bottom = New SybeRio.LimitTextBox
        Me.txt_job_direct_middle = New SybeRio.LimitTextBox
        Me.txt_job_direct_top = New SybeRio.LimitTextBox
        Me.txt_job_phone_bottom = New SybeRio.LimitTextBox
        Me.txt_job_phone_middle = New SybeRio.LimitTextBox
        Me.txt_job_phone_top = New SybeRio.LimitTextBox
        Me.txt_job_zip_bottom = New SybeRio.LimitTextBox
        Me.txt_job_zip_top = New SybeRio.LimitTextBox
        Me.Label46 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.txt_job_memo = New System.Windows.Forms.TextBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.txt_job_address2 = New System.Windows.Forms.TextBox
        Me.Label61 = New System.Windows.Forms.Label
        Me.btn_job_zip_search = New System.Windows.Forms.Button
        Me.cmb_job = New System.Windows.Forms.ComboBox
        Me.Label32 = New System.Windows.Forms.Label
        Me.txt_post = New System.Windows.Forms.TextBox
        Me.txt_section = New System.Windows.Forms.TextBox
        Me.Label33 = New System.Windows.Forms.Label
        Me.txt_company_name = New System.Windows.Forms.TextBox
        Me.Label29 = New System.Windows.Forms.Label
        Me.Label39 = New System.Windows.Forms.Label
        Me.Label34 = New System.Windows.Forms.Label
        Me.Label30 = New System.Windows.Forms.Label
        Me.Label31 = New System.Windows.Forms.Label
        Me.Label35 = New System.Windows.Forms.Label
        Me.Label36 = New System.Windows.Forms.Label
        Me.txt_job_address1 = New System.Windows.Forms.TextBox
        Me.Label37 = New System.Windows.Forms.Label
        Me.Label40 = New System.Windows.Forms.Label
        Me.Label43 = New System.Windows.Forms.Label
        Me.Label38 = New System.Windows.Forms.Label
        Me.Label42 = New System.Windows.Forms.Label
        Me.Label41 = New System.Windows.Forms.Label
        Me.Label45 = New System.Windows.Forms.Label
        Me.GroupBox1.SuspendLayout()
        Me.group_job.SuspendLayout()
        Me.SuspendLayout()
        '
        'btn_regist
        '
        Me.btn_regist.BackColor = System.Drawing.Color.Gainsboro
        Me.btn_regist.Location = New System.Drawing.Point(308, 568)
        Me.btn_regist.Name = "btn_regist"
        Me.btn_regist.Size = New System.Drawing.Size(126, 42)
        Me.btn_regist.TabIndex = 2
        Me.btn_regist.Text = "登録"
        Me.btn_regist.UseVisualStyleBackColor = False
        '
        'btn_cancel
        '
        Me.btn_cancel.BackColor = System.Drawing.Color.Gainsboro
        Me.btn_cancel.Location = New System.Drawing.Point(473, 568)
        Me.btn_cancel.Name = "btn_cancel"
        Me.btn_cancel.Size = New System.Drawing.Size(120, 42)
        Me.btn_cancel.TabIndex = 3
        Me.btn_cancel.Text = "キャンセル"
        Me.btn_cancel.UseVisualStyleBackColor = False
        '
        'GroupBox1
        '
        Me.GroupBox1.BackColor = System.Drawing.Color.FromArgb(CType(CType(130, Byte), Integer), CType(CType(195, Byte), Integer), CType(CType(240, Byte), Integer))
        Me.GroupBox1.Controls.Add(Me.txt_select_kana)
        Me.GroupBox1.Controls.Add(Me.btn_select_kana)
        Me.GroupBox1.Controls.Add(Me.Label6)
        Me.GroupBox1.Controls.Add(Me.txt_select_name)
        Me.GroupBox1.Controls.Add(Me.btn_select_name)
        Me.GroupBox1.Controls.Add(Me.Label5)
        Me.GroupBox1.Controls.Add(Me.txt_intr_customer_cd)
        Me.GroupBox1.Controls.Add(Me.Label4)
        Me.GroupBox1.Controls.Add(Me.btn_intr_zip_search)
        Me.GroupBox1.Controls.Add(Me.txt_intr_memo)
        Me.GroupBox1.Controls.Add(Me.Label21)
        Me.GroupBox1.Controls.Add(Me.Label10)
        Me.GroupBox1.Controls.Add(Me.txt_intr_fax_bottom)
        Me.GroupBox1.Controls.Add(Me.txt_intr_fax_middle)
        Me.GroupBox1.Controls.Add(Me.txt_intr_fax_top)
        Me.GroupBox1.Controls.Add(Me.txt_intr_mobile_bottom)
        Me.GroupBox1.Controls.Add(Me.txt_intr_mobile_middle)
        Me.GroupBox1.Controls.Add(Me.txt_intr_mobile_top)
        Me.GroupBox1.Controls.Add(Me.txt_intr_phone_bottom)
        Me.GroupBox1.Controls.Add(Me.txt_intr_phone_middle)
        Me.GroupBox1.Controls.Add(Me.txt_intr_phone_top)
        Me.GroupBox1.Controls.Add(Me.txt_intr_address2)
        Me.GroupBox1.Controls.Add(Me.txt_intr_address1)
        Me.GroupBox1.Controls.Add(Me.txt_intr_name_kana)
        Me.GroupBox1.Controls.Add(Me.txt_intr_name)
        Me.GroupBox1.Controls.Add(Me.txt_intr_zip_bottom)
        Me.GroupBox1.Controls.Add(Me.txt_intr_zip_top)
        Me.GroupBox1.Controls.Add(Me.Label14)
        Me.GroupBox1.Controls.Add(Me.Label15)
        Me.GroupBox1.Controls.Add(Me.Label1)
        Me.GroupBox1.Controls.Add(Me.Label17)
        Me.GroupBox1.Controls.Add(Me.Label18)
        Me.GroupBox1.Controls.Add(Me.Label19)
        Me.GroupBox1.Controls.Add(Me.Label20)
        Me.GroupBox1.Controls.Add(Me.lbl_address1)
        Me.GroupBox1.Controls.Add(Me.Label22)
        Me.GroupBox1.Controls.Add(Me.Label23)
        Me.GroupBox1.Controls.Add(Me.Label24)
        Me.GroupBox1.Controls.Add(Me.Label25)
        Me.GroupBox1.Controls.Add(Me.Label26)
        Me.GroupBox1.Controls.Add(Me.Label27)
        Me.GroupBox1.Location = New System.Drawing.Point(26, 12)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(843, 285)
        Me.GroupBox1.TabIndex = 1
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "紹介者情報"
        '
        'txt_select_kana
        '
        Me.txt_select_kana.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt_select_kana.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txt_select_kana.ImeMode = System.Windows.Forms.ImeMode.Katakana
        Me.txt_select_kana.LmitType = SybeRio.LimitTextBox.num_LmitType.ZENKAKU_KANA
        Me.txt_select_kana.Location = New System.Drawing.Point(102, 41)
        Me.txt_select_kana.MaxLength = 40
        Me.txt_select_kana.Name = "txt_select_kana"
        Me.txt_select_kana.Size = New System.Drawing.Size(146, 23)
        Me.txt_select_kana.TabIndex = 241
        '
        'btn_select_kana
        '
        Me.btn_select_kana.BackColor = System.Drawing.Color.Gainsboro
        Me.btn_select_kana.Location = New System.Drawing.Point(248, 41)
        Me.btn_select_kana.Name = "btn_select_kana"
        Me.btn_select_kana.Size = New System.Drawing.Size(120, 23)
        Me.btn_select_kana.TabIndex = 242
        Me.btn_select_kana.Text = "紹介者カナ検索"
        Me.btn_select_kana.UseVisualStyleBackColor = False
        '
        'Label6
        '
        Me.Label6.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label6.Location = New System.Drawing.Point(6, 41)
        Me.Label6.Name = "Label6"
        Me.Label6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label6.Size = New System.Drawing.Size(96, 23)
        Me.Label6.TabIndex = 244
        Me.Label6.Text = "紹介者カナ"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txt_select_name
        '
        Me.txt_select_name.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt_select_name.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txt_select_name.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.txt_select_name.Location = New System.Drawing.Point(102, 18)
        Me.txt_select_name.MaxLength = 40
        Me.txt_select_name.Name = "txt_select_name"
        Me.txt_select_name.Size = New System.Drawing.Size(146, 23)
        Me.txt_select_name.TabIndex = 239
        '
        'btn_select_name
        '
        Me.btn_select_name.BackColor = System.Drawing.Color.Gainsboro
        Me.btn_select_name.Location = New System.Drawing.Point(248, 18)
        Me.btn_select_name.Name = "btn_select_name"
        Me.btn_select_name.Size = New System.Drawing.Size(120, 23)
        Me.btn_select_name.TabIndex = 240
        Me.btn_select_name.Text = "紹介者氏名検索"
        Me.btn_select_name.UseVisualStyleBackColor = False
        '
        'Label5
        '
        Me.Label5.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label5.Location = New System.Drawing.Point(6, 18)
        Me.Label5.Name = "Label5"
        Me.Label5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label5.Size = New System.Drawing.Size(96, 23)
        Me.Label5.TabIndex = 243
        Me.Label5.Text = "紹介者氏名"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txt_intr_customer_cd
        '
        Me.txt_intr_customer_cd.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt_intr_customer_cd.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txt_intr_customer_cd.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txt_intr_customer_cd.LmitType = SybeRio.LimitTextBox.num_LmitType.NUMERIC
        Me.txt_intr_customer_cd.Location = New System.Drawing.Point(102, 84)
        Me.txt_intr_customer_cd.MaxLength = 9
        Me.txt_intr_customer_cd.Name = "txt_intr_customer_cd"
        Me.txt_intr_customer_cd.Size = New System.Drawing.Size(135, 23)
        Me.txt_intr_customer_cd.TabIndex = 0
        Me.txt_intr_customer_cd.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label4
        '
        Me.Label4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label4.Location = New System.Drawing.Point(6, 84)
        Me.Label4.Name = "Label4"
        Me.Label4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label4.Size = New System.Drawing.Size(96, 23)
        Me.Label4.TabIndex = 238
        Me.Label4.Text = "顧客コード"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'btn_intr_zip_search
        '
        Me.btn_intr_zip_search.BackColor = System.Drawing.Color.Gainsboro
        Me.btn_intr_zip_search.Location = New System.Drawing.Point(234, 130)
        Me.btn_intr_zip_search.Name = "btn_intr_zip_search"
        Me.btn_intr_zip_search.Size = New System.Drawing.Size(111, 23)
        Me.btn_intr_zip_search.TabIndex = 231
        Me.btn_intr_zip_search.TabStop = False
        Me.btn_intr_zip_search.Text = "郵便番号から入力"
        Me.btn_intr_zip_search.UseVisualStyleBackColor = False
        '
        'txt_intr_memo
        '
        Me.txt_intr_memo.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt_intr_memo.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txt_intr_memo.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.txt_intr_memo.Location = New System.Drawing.Point(102, 222)
        Me.txt_intr_memo.MaxLength = 200
        Me.txt_intr_memo.Multiline = True
        Me.txt_intr_memo.Name = "txt_intr_memo"
        Me.txt_intr_memo.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txt_intr_memo.Size = New System.Drawing.Size(718, 53)
        Me.txt_intr_memo.TabIndex = 229
        '
        'Label21
        '
        Me.Label21.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label21.Location = New System.Drawing.Point(6, 176)
        Me.Label21.Name = "Label21"
        Me.Label21.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label21.Size = New System.Drawing.Size(96, 23)
        Me.Label21.TabIndex = 126
        Me.Label21.Text = "(マンション名など)"
        Me.Label21.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label10
        '
        Me.Label10.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label10.Location = New System.Drawing.Point(6, 222)
        Me.Label10.Name = "Label10"
        Me.Label10.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label10.Size = New System.Drawing.Size(96, 53)
        Me.Label10.TabIndex = 230
        Me.Label10.Text = "メモ" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "(200文字)"
        Me.Label10.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txt_intr_fax_bottom
        '
        Me.txt_intr_fax_bottom.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt_intr_fax_bottom.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txt_intr_fax_bottom.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txt_intr_fax_bottom.LmitType = SybeRio.LimitTextBox.num_LmitType.NUMERIC
        Me.txt_intr_fax_bottom.Location = New System.Drawing.Point(772, 199)
        Me.txt_intr_fax_bottom.MaxLength = 4
        Me.txt_intr_fax_bottom.Name = "txt_intr_fax_bottom"
        Me.txt_intr_fax_bottom.Size = New System.Drawing.Size(48, 23)
        Me.txt_intr_fax_bottom.TabIndex = 15
        Me.txt_intr_fax_bottom.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txt_intr_fax_middle
        '
        Me.txt_intr_fax_middle.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt_intr_fax_middle.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txt_intr_fax_middle.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txt_intr_fax_middle.LmitType = SybeRio.LimitTextBox.num_LmitType.NUMERIC
        Me.txt_intr_fax_middle.Location = New System.Drawing.Point(706, 199)
        Me.txt_intr_fax_middle.MaxLength = 4
        Me.txt_intr_fax_middle.Name = "txt_intr_fax_middle"
        Me.txt_intr_fax_middle.Size = New System.Drawing.Size(48, 23)
        Me.txt_intr_fax_middle.TabIndex = 14
        Me.txt_intr_fax_middle.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txt_intr_fax_top
        '
        Me.txt_intr_fax_top.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt_intr_fax_top.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txt_intr_fax_top.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txt_intr_fax_top.LmitType = SybeRio.LimitTextBox.num_LmitType.NUMERIC
        Me.txt_intr_fax_top.Location = New System.Drawing.Point(640, 199)
        Me.txt_intr_fax_top.MaxLength = 5
        Me.txt_intr_fax_top.Name = "txt_intr_fax_top"
        Me.txt_intr_fax_top.Size = New System.Drawing.Size(48, 23)
        Me.txt_intr_fax_top.TabIndex = 13
        Me.txt_intr_fax_top.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txt_intr_mobile_bottom
        '
        Me.txt_intr_mobile_bottom.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt_intr_mobile_bottom.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txt_intr_mobile_bottom.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txt_intr_mobile_bottom.LmitType = SybeRio.LimitTextBox.num_LmitType.NUMERIC
        Me.txt_intr_mobile_bottom.Location = New System.Drawing.Point(505, 199)
        Me.txt_intr_mobile_bottom.MaxLength = 4
        Me.txt_intr_mobile_bottom.Name = "txt_intr_mobile_bottom"
        Me.txt_intr_mobile_bottom.Size = New System.Drawing.Size(48, 23)
        Me.txt_intr_mobile_bottom.TabIndex = 12
        Me.txt_intr_mobile_bottom.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txt_intr_mobile_middle
        '
        Me.txt_intr_mobile_middle.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt_intr_mobile_middle.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txt_intr_mobile_middle.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txt_intr_mobile_middle.LmitType = SybeRio.LimitTextBox.num_LmitType.NUMERIC
        Me.txt_intr_mobile_middle.Location = New System.Drawing.Point(439, 199)
        Me.txt_intr_mobile_middle.MaxLength = 4
        Me.txt_intr_mobile_middle.Name = "txt_intr_mobile_middle"
        Me.txt_intr_mobile_middle.Size = New System.Drawing.Size(48, 23)
        Me.txt_intr_mobile_middle.TabIndex = 11
        Me.txt_intr_mobile_middle.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txt_intr_mobile_top
        '
        Me.txt_intr_mobile_top.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt_intr_mobile_top.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txt_intr_mobile_top.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txt_intr_mobile_top.LmitType = SybeRio.LimitTextBox.num_LmitType.NUMERIC
        Me.txt_intr_mobile_top.Location = New System.Drawing.Point(373, 199)
        Me.txt_intr_mobile_top.MaxLength = 5
        Me.txt_intr_mobile_top.Name = "txt_intr_mobile_top"
        Me.txt_intr_mobile_top.Size = New System.Drawing.Size(48, 23)
        Me.txt_intr_mobile_top.TabIndex = 10
        Me.txt_intr_mobile_top.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txt_intr_phone_bottom
        '
        Me.txt_intr_phone_bottom.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt_intr_phone_bottom.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txt_intr_phone_bottom.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txt_intr_phone_bottom.LmitType = SybeRio.LimitTextBox.num_LmitType.NUMERIC
        Me.txt_intr_phone_bottom.Location = New System.Drawing.Point(234, 199)
        Me.txt_intr_phone_bottom.MaxLength = 4
        Me.txt_intr_phone_bottom.Name = "txt_intr_phone_bottom"
        Me.txt_intr_phone_bottom.Size = New System.Drawing.Size(48, 23)
        Me.txt_intr_phone_bottom.TabIndex = 9
        Me.txt_intr_phone_bottom.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txt_intr_phone_middle
        '
        Me.txt_intr_phone_middle.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt_intr_phone_middle.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txt_intr_phone_middle.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txt_intr_phone_middle.LmitType = SybeRio.LimitTextBox.num_LmitType.NUMERIC
        Me.txt_intr_phone_middle.Location = New System.Drawing.Point(168, 199)
        Me.txt_intr_phone_middle.MaxLength = 4
        Me.txt_intr_phone_middle.Name = "txt_intr_phone_middle"
        Me.txt_intr_phone_middle.Size = New System.Drawing.Size(48, 23)
        Me.txt_intr_phone_middle.TabIndex = 8
        Me.txt_intr_phone_middle.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txt_intr_phone_top
        '
        Me.txt_intr_phone_top.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt_intr_phone_top.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txt_intr_phone_top.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txt_intr_phone_top.LmitType = SybeRio.LimitTextBox.num_LmitType.NUMERIC
        Me.txt_intr_phone_top.Location = New System.Drawing.Point(102, 199)
        Me.txt_intr_phone_top.MaxLength = 5
        Me.txt_intr_phone_top.Name = "txt_intr_phone_top"
        Me.txt_intr_phone_top.Size = New System.Drawing.Size(48, 23)
        Me.txt_intr_phone_top.TabIndex = 7
        Me.txt_intr_phone_top.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txt_intr_address2
        '
        Me.txt_intr_address2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt_intr_address2.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txt_intr_address2.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.txt_intr_address2.Location = New System.Drawing.Point(102, 176)
        Me.txt_intr_address2.MaxLength = 150
        Me.txt_intr_address2.Name = "txt_intr_address2"
        Me.txt_intr_address2.Size = New System.Drawing.Size(718, 23)
        Me.txt_intr_address2.TabIndex = 6
        '
        'txt_intr_address1
        '
        Me.txt_intr_address1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt_intr_address1.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txt_intr_address1.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.txt_intr_address1.Location = New System.Drawing.Point(102, 153)
        Me.txt_intr_address1.MaxLength = 300
        Me.txt_intr_address1.Name = "txt_intr_address1"
        Me.txt_intr_address1.Size = New System.Drawing.Size(718, 23)
        Me.txt_intr_address1.TabIndex = 5
        '
        'txt_intr_name_kana
        '
        Me.txt_intr_name_kana.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt_intr_name_kana.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txt_intr_name_kana.ImeMode = System.Windows.Forms.ImeMode.Katakana
        Me.txt_intr_name_kana.LmitType = SybeRio.LimitTextBox.num_LmitType.ZENKAKU_KANA
        Me.txt_intr_name_kana.Location = New System.Drawing.Point(487, 107)
        Me.txt_intr_name_kana.MaxLength = 40
        Me.txt_intr_name_kana.Name = "txt_intr_name_kana"
        Me.txt_intr_name_kana.Size = New System.Drawing.Size(333, 23)
        Me.txt_intr_name_kana.TabIndex = 2
        '
        'txt_intr_name
        '
        Me.txt_intr_name.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt_intr_name.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txt_intr_name.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.txt_intr_name.Location = New System.Drawing.Point(102, 107)
        Me.txt_intr_name.MaxLength = 40
        Me.txt_intr_name.Name = "txt_intr_name"
        Me.txt_intr_name.Size = New System.Drawing.Size(288, 23)
        Me.txt_intr_name.TabIndex = 1
        '
        'txt_intr_zip_bottom
        '
        Me.txt_intr_zip_bottom.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt_intr_zip_bottom.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txt_intr_zip_bottom.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txt_intr_zip_bottom.LmitType = SybeRio.LimitTextBox.num_LmitType.NUMERIC
        Me.txt_intr_zip_bottom.Location = New System.Drawing.Point(168, 130)
        Me.txt_intr_zip_bottom.MaxLength = 4
        Me.txt_intr_zip_bottom.Name = "txt_intr_zip_bottom"
        Me.txt_intr_zip_bottom.Size = New System.Drawing.Size(65, 23)
        Me.txt_intr_zip_bottom.TabIndex = 4
        Me.txt_intr_zip_bottom.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txt_intr_zip_top
        '
        Me.txt_intr_zip_top.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt_intr_zip_top.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txt_intr_zip_top.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txt_intr_zip_top.LmitType = SybeRio.LimitTextBox.num_LmitType.NUMERIC
        Me.txt_intr_zip_top.Location = New System.Drawing.Point(102, 130)
        Me.txt_intr_zip_top.MaxLength = 3
        Me.txt_intr_zip_top.Name = "txt_intr_zip_top"
        Me.txt_intr_zip_top.Size = New System.Drawing.Size(48, 23)
        Me.txt_intr_zip_top.TabIndex = 3
        Me.txt_intr_zip_top.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label14
        '
        Me.Label14.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label14.Location = New System.Drawing.Point(487, 199)
        Me.Label14.Name = "Label14"
        Me.Label14.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label14.Size = New System.Drawing.Size(18, 23)
        Me.Label14.TabIndex = 133
        Me.Label14.Text = "-"
        Me.Label14.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label15
        '
        Me.Label15.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label15.Location = New System.Drawing.Point(754, 199)
        Me.Label15.Name = "Label15"
        Me.Label15.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label15.Size = New System.Drawing.Size(18, 23)
        Me.Label15.TabIndex = 132
        Me.Label15.Text = "-"
        Me.Label15.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label1
        '
        Me.Label1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label1.Location = New System.Drawing.Point(150, 130)
        Me.Label1.Name = "Label1"
        Me.Label1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label1.Size = New System.Drawing.Size(18, 23)
        Me.Label1.TabIndex = 131
        Me.Label1.Text = "-"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label17
        '
        Me.Label17.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label17.Location = New System.Drawing.Point(421, 199)
        Me.Label17.Name = "Label17"
        Me.Label17.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label17.Size = New System.Drawing.Size(18, 23)
        Me.Label17.TabIndex = 130
        Me.Label17.Text = "-"
        Me.Label17.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label18
        '
        Me.Label18.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label18.Location = New System.Drawing.Point(688, 199)
        Me.Label18.Name = "Label18"
        Me.Label18.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label18.Size = New System.Drawing.Size(18, 23)
        Me.Label18.TabIndex = 129
        Me.Label18.Text = "-"
        Me.Label18.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label19
        '
        Me.Label19.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label19.Location = New System.Drawing.Point(216, 199)
        Me.Label19.Name = "Label19"
        Me.Label19.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label19.Size = New System.Drawing.Size(18, 23)
        Me.Label19.TabIndex = 128
        Me.Label19.Text = "-"
        Me.Label19.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label20
        '
        Me.Label20.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label20.Location = New System.Drawing.Point(150, 199)
        Me.Label20.Name = "Label20"
        Me.Label20.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label20.Size = New System.Drawing.Size(18, 23)
        Me.Label20.TabIndex = 127
        Me.Label20.Text = "-"
        Me.Label20.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_address1
        '
        Me.lbl_address1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_address1.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lbl_address1.ForeColor = System.Drawing.Color.Blue
        Me.lbl_address1.Location = New System.Drawing.Point(6, 153)
        Me.lbl_address1.Name = "lbl_address1"
        Me.lbl_address1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbl_address1.Size = New System.Drawing.Size(96, 23)
        Me.lbl_address1.TabIndex = 125
        Me.lbl_address1.Text = "紹介者住所"
        Me.lbl_address1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label22
        '
        Me.Label22.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label22.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label22.ForeColor = System.Drawing.Color.Blue
        Me.Label22.Location = New System.Drawing.Point(6, 130)
        Me.Label22.Name = "Label22"
        Me.Label22.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label22.Size = New System.Drawing.Size(96, 23)
        Me.Label22.TabIndex = 124
        Me.Label22.Text = "郵便番号"
        Me.Label22.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label23
        '
        Me.Label23.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label23.Location = New System.Drawing.Point(282, 199)
        Me.Label23.Name = "Label23"
        Me.Label23.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label23.Size = New System.Drawing.Size(91, 23)
        Me.Label23.TabIndex = 123
        Me.Label23.Text = "電話番号2"
        Me.Label23.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label24
        '
        Me.Label24.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label24.Location = New System.Drawing.Point(553, 199)
        Me.Label24.Name = "Label24"
        Me.Label24.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label24.Size = New System.Drawing.Size(87, 23)
        Me.Label24.TabIndex = 122
        Me.Label24.Text = "FAX"
        Me.Label24.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label25
        '
        Me.Label25.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label25.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label25.ForeColor = System.Drawing.Color.Blue
        Me.Label25.Location = New System.Drawing.Point(6, 199)
        Me.Label25.Name = "Label25"
        Me.Label25.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label25.Size = New System.Drawing.Size(96, 23)
        Me.Label25.TabIndex = 121
        Me.Label25.Text = "電話番号1"
        Me.Label25.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label26
        '
        Me.Label26.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label26.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label26.ForeColor = System.Drawing.Color.Blue
        Me.Label26.Location = New System.Drawing.Point(390, 107)
        Me.Label26.Name = "Label26"
        Me.Label26.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label26.Size = New System.Drawing.Size(97, 23)
        Me.Label26.TabIndex = 120
        Me.Label26.Text = "カナ"
        Me.Label26.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label27
        '
        Me.Label27.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label27.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label27.ForeColor = System.Drawing.Color.Blue
        Me.Label27.Location = New System.Drawing.Point(6, 107)
        Me.Label27.Name = "Label27"
        Me.Label27.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label27.Size = New System.Drawing.Size(96, 23)
        Me.Label27.TabIndex = 119
        Me.Label27.Text = "氏名"
        Me.Label27.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'group_job
        '
        Me.group_job.BackColor = System.Drawing.Color.FromArgb(CType(CType(130, Byte), Integer), CType(CType(195, Byte), Integer), CType(CType(240, Byte), Integer))
        Me.group_job.Controls.Add(Me.txt_job_mail_bottom)
        Me.group_job.Controls.Add(Me.txt_job_mail_top)
        Me.group_job.Controls.Add(Me.txt_job_fax_bottom)
        Me.group_job.Controls.Add(Me.txt_job_fax_middle)
        Me.group_job.Controls.Add(Me.txt_job_fax_top)
        Me.group_job.Controls.Add(Me.txt_job_direct_bottom)
        Me.group_job.Controls.Add(Me.txt_job_direct_middle)
        Me.group_job.Controls.Add(Me.txt_job_direct_top)
        Me.group_job.Controls.Add(Me.txt_job_phone_bottom)
        Me.group_job.Controls.Add(Me.txt_job_phone_middle)
        Me.group_job.Controls.Add(Me.txt_job_phone_top)
        Me.group_job.Controls.Add(Me.txt_job_zip_bottom)
        Me.group_job.Controls.Add(Me.txt_job_zip_top)
        Me.group_job.Controls.Add(Me.Label46)
        Me.group_job.Controls.Add(Me.Label2)
        Me.group_job.Controls.Add(Me.txt_job_memo)
        Me.group_job.Controls.Add(Me.Label3)
        Me.group_job.Controls.Add(Me.txt_job_address2)
        Me.group_job.Controls.Add(Me.Label61)
        Me.group_job.Controls.Add(Me.btn_job_zip_search)
        Me.group_job.Controls.Add(Me.cmb_job)
        Me.group_job.Controls.Add(Me.Label32)
        Me.group_job.Controls.Add(Me.txt_post)
        Me.group_job.Controls.Add(Me.txt_section)
        Me.group_job.Controls.Add(Me.Label33)
        Me.group_job.Controls.Add(Me.txt_company_name)
        Me.group_job.Controls.Add(Me.Label29)
        Me.group_job.Controls.Add(Me.Label39)
        Me.group_job.Controls.Add(Me.Label34)
        Me.group_job.Controls.Add(Me.Label30)
        Me.group_job.Controls.Add(Me.Label31)
        Me.group_job.Controls.Add(Me.Label35)
        Me.group_job.Controls.Add(Me.Label36)
        Me.group_job.Controls.Add(Me.txt_job_address1)
        Me.group_job.Controls.Add(Me.Label37)
        Me.group_job.Controls.Add(Me.Label40)
        Me.group_job.Controls.Add(Me.Label43)
        Me.group_job.Controls.Add(Me.Label38)
        Me.group_job.Controls.Add(Me.Label42)
        Me.group_job.Controls.Add(Me.Label41)
        Me.group_job.Controls.Add(Me.Label45)
        Me.group_job.Location = New System.Drawing.Point(26, 303)
        Me.group_job.Name = "group_job"
        Me.group_job.Size = New System.Drawing.Size(843, 250)
        Me.group_job.TabIndex = 16
        Me.group_job.TabStop = False
        Me.group_job.Text = "勤務先"
        '
        'txt_job_mail_bottom
        '
        Me.txt_job_mail_bottom.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt_job_mail_bottom.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txt_job_mail_bottom.ImeMode = System.Windows.Forms.ImeMode.Alpha
        Me.txt_job_mail_bottom.LmitType = SybeRio.LimitTextBox.num_LmitType.MAIL
        Me.txt_job_mail_bottom.Location = New System.Drawing.Point(258, 178)
        Me.txt_job_mail_bottom.MaxLength = 50
        Me.txt_job_mail_bottom.Name = "txt_job_mail_bottom"
        Me.txt_job_mail_bottom.Size = New System.Drawing.Size(154, 23)
        Me.txt_job_mail_bottom.TabIndex = 19
        '
        'txt_job_mail_top
        '
        Me.txt_job_mail_top.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt_job_mail_top.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txt_job_mail_top.ImeMode = System.Windows.Forms.ImeMode.Alpha
        Me.txt_job_mail_top.LmitType = SybeRio.LimitTextBox.num_LmitType.MAIL
        Me.txt_job_mail_top.Location = New System.Drawing.Point(101, 178)
        Me.txt_job_mail_top.MaxLength = 50
        Me.txt_job_mail_top.Name = "txt_job_mail_top"
        Me.txt_job_mail_top.Size = New System.Drawing.Size(135, 23)
        Me.txt_job_mail_top.TabIndex = 18
        '
        'txt_job_fax_bottom
        '
        Me.txt_job_fax_bottom.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt_job_fax_bottom.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txt_job_fax_bottom.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txt_job_fax_bottom.LmitType = SybeRio.LimitTextBox.num_LmitType.NUMERIC
        Me.txt_job_fax_bottom.Location = New System.Drawing.Point(751, 155)
        Me.txt_job_fax_bottom.MaxLength = 4
        Me.txt_job_fax_bottom.Name = "txt_job_fax_bottom"
        Me.txt_job_fax_bottom.Size = New System.Drawing.Size(48, 23)
        Me.txt_job_fax_bottom.TabIndex = 17
        Me.txt_job_fax_bottom.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txt_job_fax_middle
        '
        Me.txt_job_fax_middle.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt_job_fax_middle.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txt_job_fax_middle.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txt_job_fax_middle.LmitType = SybeRio.LimitTextBox.num_LmitType.NUMERIC
        Me.txt_job_fax_middle.Location = New System.Drawing.Point(687, 155)
        Me.txt_job_fax_middle.MaxLength = 4
        Me.txt_job_fax_middle.Name = "txt_job_fax_middle"
        Me.txt_job_fax_middle.Size = New System.Drawing.Size(48, 23)
        Me.txt_job_fax_middle.TabIndex = 16
        Me.txt_job_fax_middle.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txt_job_fax_top
        '
        Me.txt_job_fax_top.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt_job_fax_top.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txt_job_fax_top.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txt_job_fax_top.LmitType = SybeRio.LimitTextBox.num_LmitType.NUMERIC
        Me.txt_job_fax_top.Location = New System.Drawing.Point(623, 155)
        Me.txt_job_fax_top.MaxLength = 5
        Me.txt_job_fax_top.Name = "txt_job_fax_top"
        Me.txt_job_fax_top.Size = New System.Drawing.Size(48, 23)
        Me.txt_job_fax_top.TabIndex = 15
        Me.txt_job_fax_top.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txt_job_direct_bottom
        '
        Me.txt_job_direct_bottom.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt_job_direct_bottom.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txt_job_direct_bottom.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txt_job_direct_bottom.LmitType = SybeRio.LimitTextBox.num_LmitType.NUMERIC
        Me.txt_job_direct_bottom.Location = New System.Drawing.Point(492, 155)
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
        Me.txt_job_direct_middle.LmitType = SybeRio.LimitTextBox.num_LmitType.NUMERIC
        Me.txt_job_direct_middle.Location = New System.Drawing.Point(428, 155)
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
        Me.txt_job_direct_top.LmitType = SybeRio.LimitTextBox.num_LmitType.NUMERIC
        Me.txt_job_direct_top.Location = New System.Drawing.Point(364, 155)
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
        Me.txt_job_phone_bottom.LmitType = SybeRio.LimitTextBox.num_LmitType.NUMERIC
        Me.txt_job_phone_bottom.Location = New System.Drawing.Point(229, 155)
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
        Me.txt_job_phone_middle.LmitType = SybeRio.LimitTextBox.num_LmitType.NUMERIC
        Me.txt_job_phone_middle.Location = New System.Drawing.Point(165, 155)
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
        Me.txt_job_phone_top.LmitType = SybeRio.LimitTextBox.num_LmitType.NUMERIC
        Me.txt_job_phone_top.Location = New System.Drawing.Point(101, 155)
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
        Me.txt_job_zip_bottom.LmitType = SybeRio.LimitTextBox.num_LmitType.NUMERIC
        Me.txt_job_zip_bottom.Location = New System.Drawing.Point(165, 86)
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
        Me.txt_job_zip_top.LmitType = SybeRio.LimitTextBox.num_LmitType.NUMERIC
        Me.txt_job_zip_top.Location = New System.Drawing.Point(101, 86)
        Me.txt_job_zip_top.MaxLength = 3
        Me.txt_job_zip_top.Name = "txt_job_zip_top"
        Me.txt_job_zip_top.Size = New System.Drawing.Size(48, 23)
        Me.txt_job_zip_top.TabIndex = 5
        Me.txt_job_zip_top.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label46
        '
        Me.Label46.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label46.Location = New System.Drawing.Point(236, 178)
        Me.Label46.Name = "Label46"
        Me.Label46.Size = New System.Drawing.Size(22, 23)
        Me.Label46.TabIndex = 180
        Me.Label46.Text = "@"
        Me.Label46.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label2
        '
        Me.Label2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label2.Location = New System.Drawing.Point(6, 178)
        Me.Label2.Name = "Label2"
        Me.Label2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label2.Size = New System.Drawing.Size(95, 23)
        Me.Label2.TabIndex = 178
        Me.Label2.Text = "メールアドレス"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txt_job_memo
        '
        Me.txt_job_memo.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt_job_memo.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txt_job_memo.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.txt_job_memo.Location = New System.Drawing.Point(101, 201)
        Me.txt_job_memo.MaxLength = 200
        Me.txt_job_memo.Multiline = True
        Me.txt_job_memo.Name = "txt_job_memo"
        Me.txt_job_memo.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txt_job_memo.Size = New System.Drawing.Size(698, 43)
        Me.txt_job_memo.TabIndex = 20
        '
        'Label3
        '
        Me.Label3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label3.Location = New System.Drawing.Point(6, 201)
        Me.Label3.Name = "Label3"
        Me.Label3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label3.Size = New System.Drawing.Size(95, 43)
        Me.Label3.TabIndex = 176
        Me.Label3.Text = "メモ" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "（200文字）"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txt_job_address2
        '
        Me.txt_job_address2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt_job_address2.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txt_job_address2.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.txt_job_address2.Location = New System.Drawing.Point(101, 132)
        Me.txt_job_address2.MaxLength = 150
        Me.txt_job_address2.Name = "txt_job_address2"
        Me.txt_job_address2.Size = New System.Drawing.Size(698, 23)
        Me.txt_job_address2.TabIndex = 8
        '
        'Label61
        '
        Me.Label61.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label61.Location = New System.Drawing.Point(6, 132)
        Me.Label61.Name = "Label61"
        Me.Label61.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label61.Size = New System.Drawing.Size(95, 23)
        Me.Label61.TabIndex = 144
        Me.Label61.Text = "(ビル名など)"
        Me.Label61.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'btn_job_zip_search
        '
        Me.btn_job_zip_search.BackColor = System.Drawing.Color.Gainsboro
        Me.btn_job_zip_search.Location = New System.Drawing.Point(229, 86)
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
        Me.cmb_job.Location = New System.Drawing.Point(101, 16)
        Me.cmb_job.Name = "cmb_job"
        Me.cmb_job.Size = New System.Drawing.Size(168, 24)
        Me.cmb_job.TabIndex = 1
        '
        'Label32
        '
        Me.Label32.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label32.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label32.Location = New System.Drawing.Point(735, 155)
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
        Me.txt_post.Location = New System.Drawing.Point(470, 63)
        Me.txt_post.MaxLength = 25
        Me.txt_post.Name = "txt_post"
        Me.txt_post.Size = New System.Drawing.Size(153, 23)
        Me.txt_post.TabIndex = 4
        '
        'txt_section
        '
        Me.txt_section.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt_section.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txt_section.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.txt_section.Location = New System.Drawing.Point(101, 63)
        Me.txt_section.MaxLength = 25
        Me.txt_section.Name = "txt_section"
        Me.txt_section.Size = New System.Drawing.Size(288, 23)
        Me.txt_section.TabIndex = 3
        '
        'Label33
        '
        Me.Label33.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label33.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label33.Location = New System.Drawing.Point(671, 155)
        Me.Label33.Name = "Label33"
        Me.Label33.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label33.Size = New System.Drawing.Size(16, 23)
        Me.Label33.TabIndex = 117
        Me.Label33.Text = "-"
        Me.Label33.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txt_company_name
        '
        Me.txt_company_name.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt_company_name.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txt_company_name.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.txt_company_name.Location = New System.Drawing.Point(101, 40)
        Me.txt_company_name.MaxLength = 50
        Me.txt_company_name.Name = "txt_company_name"
        Me.txt_company_name.Size = New System.Drawing.Size(522, 23)
        Me.txt_company_name.TabIndex = 2
        '
        'Label29
        '
        Me.Label29.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label29.Location = New System.Drawing.Point(388, 63)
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
        Me.Label39.Location = New System.Drawing.Point(540, 155)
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
        Me.Label34.Location = New System.Drawing.Point(476, 155)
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
        Me.Label30.Location = New System.Drawing.Point(6, 63)
        Me.Label30.Name = "Label30"
        Me.Label30.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label30.Size = New System.Drawing.Size(95, 23)
        Me.Label30.TabIndex = 89
        Me.Label30.Text = "部門名"
        Me.Label30.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label31
        '
        Me.Label31.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label31.Location = New System.Drawing.Point(6, 40)
        Me.Label31.Name = "Label31"
        Me.Label31.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label31.Size = New System.Drawing.Size(95, 23)
        Me.Label31.TabIndex = 88
        Me.Label31.Text = "会社名"
        Me.Label31.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label35
        '
        Me.Label35.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label35.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label35.Location = New System.Drawing.Point(412, 155)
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
        Me.Label36.Location = New System.Drawing.Point(6, 17)
        Me.Label36.Name = "Label36"
        Me.Label36.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label36.Size = New System.Drawing.Size(95, 23)
        Me.Label36.TabIndex = 87
        Me.Label36.Text = "職業種別"
        Me.Label36.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txt_job_address1
        '
        Me.txt_job_address1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt_job_address1.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txt_job_address1.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.txt_job_address1.Location = New System.Drawing.Point(101, 109)
        Me.txt_job_address1.MaxLength = 300
        Me.txt_job_address1.Name = "txt_job_address1"
        Me.txt_job_address1.Size = New System.Drawing.Size(698, 23)
        Me.txt_job_address1.TabIndex = 7
        '
        'Label37
        '
        Me.Label37.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label37.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label37.Location = New System.Drawing.Point(213, 155)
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
        Me.Label40.Location = New System.Drawing.Point(277, 155)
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
        Me.Label43.Location = New System.Drawing.Point(6, 86)
        Me.Label43.Name = "Label43"
        Me.Label43.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label43.Size = New System.Drawing.Size(95, 23)
        Me.Label43.TabIndex = 97
        Me.Label43.Text = "郵便番号"
        Me.Label43.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label38
        '
        Me.Label38.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label38.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label38.Location = New System.Drawing.Point(149, 155)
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
        Me.Label42.Location = New System.Drawing.Point(6, 109)
        Me.Label42.Name = "Label42"
        Me.Label42.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label42.Size = New System.Drawing.Size(95, 23)
        Me.Label42.TabIndex = 99
        Me.Label42.Text = "会社住所"
        Me.Label42.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label41
        '
        Me.Label41.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label41.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label41.Location = New System.Drawing.Point(149, 86)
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
        Me.Label45.Location = New System.Drawing.Point(6, 155)
        Me.Label45.Name = "Label45"
        Me.Label45.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label45.Size = New System.Drawing.Size(95, 23)
        Me.Label45.TabIndex = 101
        Me.Label45.Text = "電話番号"
        Me.Label45.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'frm_introducer
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 12)
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(200, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(900, 622)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.btn_cancel)
        Me.Controls.Add(Me.group_job)
        Me.Controls.Add(Me.btn_regist)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frm_introducer"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "紹介者情報登録"
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.group_job.ResumeLayout(False)
        Me.group_job.PerformLayout()
        Me.ResumeLayout(False)

    End Sub

End Class
