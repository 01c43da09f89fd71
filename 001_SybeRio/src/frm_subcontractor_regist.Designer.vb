<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frm_subcontractor_regist
    Inherits System.Windows.Forms.Form

    'フォームがコンポーネントの一覧をクリーンアップするために dispose をオーバーライドします。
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

    'メモ: 以下のプロシージャは Windows フォーム デザイナーで必要です。
    'Windows フォーム デザイナーを使用して変更できます。  
    'コード エディターを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.txt_code = New System.Windows.Forms.TextBox()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.txt_name = New System.Windows.Forms.TextBox()
        Me.txt_address1 = New System.Windows.Forms.TextBox()
        Me.txt_address2 = New System.Windows.Forms.TextBox()
        Me.btn_regist = New System.Windows.Forms.Button()
        Me.btn_cancel = New System.Windows.Forms.Button()
        Me.txt_mail_bottom = New SybeRio.LimitTextBox()
        Me.txt_mail_top = New SybeRio.LimitTextBox()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.txt_phone_bottom = New SybeRio.LimitTextBox()
        Me.txt_phone_middle = New SybeRio.LimitTextBox()
        Me.txt_phone_top = New SybeRio.LimitTextBox()
        Me.txt_mobile_bottom = New SybeRio.LimitTextBox()
        Me.txt_mobile_middle = New SybeRio.LimitTextBox()
        Me.txt_mobile_top = New SybeRio.LimitTextBox()
        Me.txt_fax_bottom = New SybeRio.LimitTextBox()
        Me.txt_fax_middle = New SybeRio.LimitTextBox()
        Me.txt_fax_top = New SybeRio.LimitTextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.txt_zip_bottom = New SybeRio.LimitTextBox()
        Me.txt_zip_top = New SybeRio.LimitTextBox()
        Me.btn_zip_search = New System.Windows.Forms.Button()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.txt_name_kana = New SybeRio.LimitTextBox()
        Me.SuspendLayout()
        '
        'Label3
        '
        Me.Label3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label3.Location = New System.Drawing.Point(33, 55)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(114, 23)
        Me.Label3.TabIndex = 104
        Me.Label3.Text = "カナ名"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label2
        '
        Me.Label2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label2.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.Blue
        Me.Label2.Location = New System.Drawing.Point(33, 32)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(114, 23)
        Me.Label2.TabIndex = 101
        Me.Label2.Text = "協力会社名"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txt_code
        '
        Me.txt_code.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt_code.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txt_code.Location = New System.Drawing.Point(147, 9)
        Me.txt_code.Name = "txt_code"
        Me.txt_code.Size = New System.Drawing.Size(336, 23)
        Me.txt_code.TabIndex = 1
        Me.txt_code.Visible = False
        '
        'Label11
        '
        Me.Label11.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label11.Location = New System.Drawing.Point(33, 9)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(114, 23)
        Me.Label11.TabIndex = 90
        Me.Label11.Text = "コード"
        Me.Label11.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.Label11.Visible = False
        '
        'Label4
        '
        Me.Label4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label4.Location = New System.Drawing.Point(33, 78)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(114, 23)
        Me.Label4.TabIndex = 105
        Me.Label4.Text = "郵便番号"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label5
        '
        Me.Label5.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label5.Location = New System.Drawing.Point(33, 101)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(114, 23)
        Me.Label5.TabIndex = 102
        Me.Label5.Text = "住所"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label6
        '
        Me.Label6.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label6.Location = New System.Drawing.Point(33, 124)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(114, 23)
        Me.Label6.TabIndex = 103
        Me.Label6.Text = "(ビル名など)"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label7
        '
        Me.Label7.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label7.Location = New System.Drawing.Point(33, 147)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(114, 23)
        Me.Label7.TabIndex = 108
        Me.Label7.Text = "電話番号"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label8
        '
        Me.Label8.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label8.Location = New System.Drawing.Point(33, 170)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(114, 23)
        Me.Label8.TabIndex = 109
        Me.Label8.Text = "FAX"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label9
        '
        Me.Label9.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label9.Location = New System.Drawing.Point(33, 193)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(114, 23)
        Me.Label9.TabIndex = 106
        Me.Label9.Text = "携帯番号"
        Me.Label9.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label10
        '
        Me.Label10.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label10.Location = New System.Drawing.Point(33, 216)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(114, 23)
        Me.Label10.TabIndex = 107
        Me.Label10.Text = "メールアドレス"
        Me.Label10.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txt_name
        '
        Me.txt_name.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt_name.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txt_name.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.txt_name.Location = New System.Drawing.Point(147, 32)
        Me.txt_name.MaxLength = 25
        Me.txt_name.Name = "txt_name"
        Me.txt_name.Size = New System.Drawing.Size(336, 23)
        Me.txt_name.TabIndex = 2
        '
        'txt_address1
        '
        Me.txt_address1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt_address1.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txt_address1.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.txt_address1.Location = New System.Drawing.Point(147, 101)
        Me.txt_address1.MaxLength = 300
        Me.txt_address1.Name = "txt_address1"
        Me.txt_address1.Size = New System.Drawing.Size(336, 23)
        Me.txt_address1.TabIndex = 6
        '
        'txt_address2
        '
        Me.txt_address2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt_address2.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txt_address2.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.txt_address2.Location = New System.Drawing.Point(147, 124)
        Me.txt_address2.MaxLength = 150
        Me.txt_address2.Name = "txt_address2"
        Me.txt_address2.Size = New System.Drawing.Size(336, 23)
        Me.txt_address2.TabIndex = 7
        '
        'btn_regist
        '
        Me.btn_regist.BackColor = System.Drawing.Color.Gainsboro
        Me.btn_regist.Location = New System.Drawing.Point(99, 262)
        Me.btn_regist.Name = "btn_regist"
        Me.btn_regist.Size = New System.Drawing.Size(120, 36)
        Me.btn_regist.TabIndex = 19
        Me.btn_regist.Text = "登録"
        Me.btn_regist.UseVisualStyleBackColor = False
        '
        'btn_cancel
        '
        Me.btn_cancel.BackColor = System.Drawing.Color.Gainsboro
        Me.btn_cancel.Location = New System.Drawing.Point(291, 262)
        Me.btn_cancel.Name = "btn_cancel"
        Me.btn_cancel.Size = New System.Drawing.Size(120, 36)
        Me.btn_cancel.TabIndex = 20
        Me.btn_cancel.Text = "キャンセル"
        Me.btn_cancel.UseVisualStyleBackColor = False
        '
        'txt_mail_bottom
        '
        Me.txt_mail_bottom.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt_mail_bottom.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txt_mail_bottom.ImeMode = System.Windows.Forms.ImeMode.Alpha
        Me.txt_mail_bottom.LmitType = SybeRio.LimitTextBox.num_LmitType.MAIL
        Me.txt_mail_bottom.Location = New System.Drawing.Point(304, 216)
        Me.txt_mail_bottom.MaxLength = 50
        Me.txt_mail_bottom.Name = "txt_mail_bottom"
        Me.txt_mail_bottom.Size = New System.Drawing.Size(154, 23)
        Me.txt_mail_bottom.TabIndex = 18
        '
        'txt_mail_top
        '
        Me.txt_mail_top.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt_mail_top.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txt_mail_top.ImeMode = System.Windows.Forms.ImeMode.Alpha
        Me.txt_mail_top.LmitType = SybeRio.LimitTextBox.num_LmitType.MAIL
        Me.txt_mail_top.Location = New System.Drawing.Point(147, 216)
        Me.txt_mail_top.MaxLength = 50
        Me.txt_mail_top.Name = "txt_mail_top"
        Me.txt_mail_top.Size = New System.Drawing.Size(135, 23)
        Me.txt_mail_top.TabIndex = 17
        '
        'Label16
        '
        Me.Label16.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label16.Location = New System.Drawing.Point(282, 216)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(22, 23)
        Me.Label16.TabIndex = 181
        Me.Label16.Text = "@"
        Me.Label16.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txt_phone_bottom
        '
        Me.txt_phone_bottom.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt_phone_bottom.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txt_phone_bottom.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txt_phone_bottom.LmitType = SybeRio.LimitTextBox.num_LmitType.NUMERIC
        Me.txt_phone_bottom.Location = New System.Drawing.Point(275, 147)
        Me.txt_phone_bottom.MaxLength = 4
        Me.txt_phone_bottom.Name = "txt_phone_bottom"
        Me.txt_phone_bottom.Size = New System.Drawing.Size(48, 23)
        Me.txt_phone_bottom.TabIndex = 10
        Me.txt_phone_bottom.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txt_phone_middle
        '
        Me.txt_phone_middle.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt_phone_middle.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txt_phone_middle.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txt_phone_middle.LmitType = SybeRio.LimitTextBox.num_LmitType.NUMERIC
        Me.txt_phone_middle.Location = New System.Drawing.Point(211, 147)
        Me.txt_phone_middle.MaxLength = 4
        Me.txt_phone_middle.Name = "txt_phone_middle"
        Me.txt_phone_middle.Size = New System.Drawing.Size(48, 23)
        Me.txt_phone_middle.TabIndex = 9
        Me.txt_phone_middle.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txt_phone_top
        '
        Me.txt_phone_top.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt_phone_top.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txt_phone_top.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txt_phone_top.LmitType = SybeRio.LimitTextBox.num_LmitType.NUMERIC
        Me.txt_phone_top.Location = New System.Drawing.Point(147, 147)
        Me.txt_phone_top.MaxLength = 5
        Me.txt_phone_top.Name = "txt_phone_top"
        Me.txt_phone_top.Size = New System.Drawing.Size(48, 23)
        Me.txt_phone_top.TabIndex = 8
        Me.txt_phone_top.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txt_mobile_bottom
        '
        Me.txt_mobile_bottom.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt_mobile_bottom.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txt_mobile_bottom.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txt_mobile_bottom.LmitType = SybeRio.LimitTextBox.num_LmitType.NUMERIC
        Me.txt_mobile_bottom.Location = New System.Drawing.Point(275, 193)
        Me.txt_mobile_bottom.MaxLength = 4
        Me.txt_mobile_bottom.Name = "txt_mobile_bottom"
        Me.txt_mobile_bottom.Size = New System.Drawing.Size(48, 23)
        Me.txt_mobile_bottom.TabIndex = 16
        Me.txt_mobile_bottom.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txt_mobile_middle
        '
        Me.txt_mobile_middle.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt_mobile_middle.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txt_mobile_middle.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txt_mobile_middle.LmitType = SybeRio.LimitTextBox.num_LmitType.NUMERIC
        Me.txt_mobile_middle.Location = New System.Drawing.Point(211, 193)
        Me.txt_mobile_middle.MaxLength = 4
        Me.txt_mobile_middle.Name = "txt_mobile_middle"
        Me.txt_mobile_middle.Size = New System.Drawing.Size(48, 23)
        Me.txt_mobile_middle.TabIndex = 15
        Me.txt_mobile_middle.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txt_mobile_top
        '
        Me.txt_mobile_top.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt_mobile_top.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txt_mobile_top.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txt_mobile_top.LmitType = SybeRio.LimitTextBox.num_LmitType.NUMERIC
        Me.txt_mobile_top.Location = New System.Drawing.Point(147, 193)
        Me.txt_mobile_top.MaxLength = 5
        Me.txt_mobile_top.Name = "txt_mobile_top"
        Me.txt_mobile_top.Size = New System.Drawing.Size(48, 23)
        Me.txt_mobile_top.TabIndex = 14
        Me.txt_mobile_top.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txt_fax_bottom
        '
        Me.txt_fax_bottom.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt_fax_bottom.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txt_fax_bottom.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txt_fax_bottom.LmitType = SybeRio.LimitTextBox.num_LmitType.NUMERIC
        Me.txt_fax_bottom.Location = New System.Drawing.Point(275, 170)
        Me.txt_fax_bottom.MaxLength = 4
        Me.txt_fax_bottom.Name = "txt_fax_bottom"
        Me.txt_fax_bottom.Size = New System.Drawing.Size(48, 23)
        Me.txt_fax_bottom.TabIndex = 13
        Me.txt_fax_bottom.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txt_fax_middle
        '
        Me.txt_fax_middle.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt_fax_middle.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txt_fax_middle.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txt_fax_middle.LmitType = SybeRio.LimitTextBox.num_LmitType.NUMERIC
        Me.txt_fax_middle.Location = New System.Drawing.Point(211, 170)
        Me.txt_fax_middle.MaxLength = 4
        Me.txt_fax_middle.Name = "txt_fax_middle"
        Me.txt_fax_middle.Size = New System.Drawing.Size(48, 23)
        Me.txt_fax_middle.TabIndex = 12
        Me.txt_fax_middle.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txt_fax_top
        '
        Me.txt_fax_top.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt_fax_top.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txt_fax_top.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txt_fax_top.LmitType = SybeRio.LimitTextBox.num_LmitType.NUMERIC
        Me.txt_fax_top.Location = New System.Drawing.Point(147, 170)
        Me.txt_fax_top.MaxLength = 5
        Me.txt_fax_top.Name = "txt_fax_top"
        Me.txt_fax_top.Size = New System.Drawing.Size(48, 23)
        Me.txt_fax_top.TabIndex = 11
        Me.txt_fax_top.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label1
        '
        Me.Label1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label1.Location = New System.Drawing.Point(259, 170)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(16, 23)
        Me.Label1.TabIndex = 198
        Me.Label1.Text = "-"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label12
        '
        Me.Label12.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label12.Location = New System.Drawing.Point(195, 170)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(16, 23)
        Me.Label12.TabIndex = 197
        Me.Label12.Text = "-"
        Me.Label12.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label13
        '
        Me.Label13.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label13.Location = New System.Drawing.Point(259, 193)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(16, 23)
        Me.Label13.TabIndex = 196
        Me.Label13.Text = "-"
        Me.Label13.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label14
        '
        Me.Label14.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label14.Location = New System.Drawing.Point(195, 193)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(16, 23)
        Me.Label14.TabIndex = 195
        Me.Label14.Text = "-"
        Me.Label14.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label19
        '
        Me.Label19.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label19.Location = New System.Drawing.Point(259, 147)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(16, 23)
        Me.Label19.TabIndex = 194
        Me.Label19.Text = "-"
        Me.Label19.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label20
        '
        Me.Label20.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label20.Location = New System.Drawing.Point(195, 147)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(16, 23)
        Me.Label20.TabIndex = 193
        Me.Label20.Text = "-"
        Me.Label20.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txt_zip_bottom
        '
        Me.txt_zip_bottom.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt_zip_bottom.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txt_zip_bottom.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txt_zip_bottom.LmitType = SybeRio.LimitTextBox.num_LmitType.NUMERIC
        Me.txt_zip_bottom.Location = New System.Drawing.Point(211, 78)
        Me.txt_zip_bottom.MaxLength = 4
        Me.txt_zip_bottom.Name = "txt_zip_bottom"
        Me.txt_zip_bottom.Size = New System.Drawing.Size(64, 23)
        Me.txt_zip_bottom.TabIndex = 5
        Me.txt_zip_bottom.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txt_zip_top
        '
        Me.txt_zip_top.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt_zip_top.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txt_zip_top.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txt_zip_top.LmitType = SybeRio.LimitTextBox.num_LmitType.NUMERIC
        Me.txt_zip_top.Location = New System.Drawing.Point(147, 78)
        Me.txt_zip_top.MaxLength = 3
        Me.txt_zip_top.Name = "txt_zip_top"
        Me.txt_zip_top.Size = New System.Drawing.Size(48, 23)
        Me.txt_zip_top.TabIndex = 4
        Me.txt_zip_top.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'btn_zip_search
        '
        Me.btn_zip_search.BackColor = System.Drawing.Color.Gainsboro
        Me.btn_zip_search.Location = New System.Drawing.Point(276, 78)
        Me.btn_zip_search.Name = "btn_zip_search"
        Me.btn_zip_search.Size = New System.Drawing.Size(111, 23)
        Me.btn_zip_search.TabIndex = 202
        Me.btn_zip_search.TabStop = False
        Me.btn_zip_search.Text = "郵便番号から入力"
        Me.btn_zip_search.UseVisualStyleBackColor = False
        '
        'Label18
        '
        Me.Label18.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label18.Location = New System.Drawing.Point(195, 78)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(16, 23)
        Me.Label18.TabIndex = 201
        Me.Label18.Text = "-"
        Me.Label18.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txt_name_kana
        '
        Me.txt_name_kana.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt_name_kana.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txt_name_kana.ImeMode = System.Windows.Forms.ImeMode.Katakana
        Me.txt_name_kana.LmitType = SybeRio.LimitTextBox.num_LmitType.ZENKAKU_KANA
        Me.txt_name_kana.Location = New System.Drawing.Point(147, 55)
        Me.txt_name_kana.MaxLength = 25
        Me.txt_name_kana.Name = "txt_name_kana"
        Me.txt_name_kana.Size = New System.Drawing.Size(336, 23)
        Me.txt_name_kana.TabIndex = 3
        '
        'frm_subcontractor_regist
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 12)
        Me.BackColor = System.Drawing.Color.FromArgb(220, 255, 230)
        Me.ClientSize = New System.Drawing.Size(512, 329)
        Me.Controls.Add(Me.txt_name_kana)
        Me.Controls.Add(Me.txt_zip_bottom)
        Me.Controls.Add(Me.txt_zip_top)
        Me.Controls.Add(Me.btn_zip_search)
        Me.Controls.Add(Me.Label18)
        Me.Controls.Add(Me.txt_phone_bottom)
        Me.Controls.Add(Me.txt_phone_middle)
        Me.Controls.Add(Me.txt_phone_top)
        Me.Controls.Add(Me.txt_mobile_bottom)
        Me.Controls.Add(Me.txt_mobile_middle)
        Me.Controls.Add(Me.txt_mobile_top)
        Me.Controls.Add(Me.txt_fax_bottom)
        Me.Controls.Add(Me.txt_fax_middle)
        Me.Controls.Add(Me.txt_fax_top)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.Label12)
        Me.Controls.Add(Me.Label13)
        Me.Controls.Add(Me.Label14)
        Me.Controls.Add(Me.Label19)
        Me.Controls.Add(Me.Label20)
        Me.Controls.Add(Me.txt_mail_bottom)
        Me.Controls.Add(Me.txt_mail_top)
        Me.Controls.Add(Me.Label16)
        Me.Controls.Add(Me.btn_cancel)
        Me.Controls.Add(Me.btn_regist)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.txt_code)
        Me.Controls.Add(Me.Label11)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.Label10)
        Me.Controls.Add(Me.txt_name)
        Me.Controls.Add(Me.txt_address1)
        Me.Controls.Add(Me.txt_address2)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frm_subcontractor_regist"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "協力業者情報登録"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents btn_regist As System.Windows.Forms.Button
    Friend WithEvents btn_cancel As System.Windows.Forms.Button
    Friend WithEvents txt_code As System.Windows.Forms.TextBox
    Friend WithEvents txt_name As System.Windows.Forms.TextBox
    Friend WithEvents txt_address1 As System.Windows.Forms.TextBox
    Friend WithEvents txt_address2 As System.Windows.Forms.TextBox
    Friend WithEvents txt_mail_bottom As SybeRio.LimitTextBox
    Friend WithEvents txt_mail_top As SybeRio.LimitTextBox
    Friend WithEvents txt_phone_bottom As SybeRio.LimitTextBox
    Friend WithEvents txt_phone_middle As SybeRio.LimitTextBox
    Friend WithEvents txt_phone_top As SybeRio.LimitTextBox
    Friend WithEvents txt_mobile_bottom As SybeRio.LimitTextBox
    Friend WithEvents txt_mobile_middle As SybeRio.LimitTextBox
    Friend WithEvents txt_mobile_top As SybeRio.LimitTextBox
    Friend WithEvents txt_fax_bottom As SybeRio.LimitTextBox
    Friend WithEvents txt_fax_middle As SybeRio.LimitTextBox
    Friend WithEvents txt_fax_top As SybeRio.LimitTextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents txt_zip_bottom As SybeRio.LimitTextBox
    Friend WithEvents txt_zip_top As SybeRio.LimitTextBox
    Friend WithEvents btn_zip_search As System.Windows.Forms.Button
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents txt_name_kana As SybeRio.LimitTextBox
    Friend WithEvents Label16 As System.Windows.Forms.Label
End Class
