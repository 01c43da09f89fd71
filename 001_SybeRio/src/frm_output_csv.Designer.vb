<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frm_output_csv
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

    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents btn_cancel As System.Windows.Forms.Button
    Friend WithEvents btn_output As System.Windows.Forms.Button
    Friend WithEvents grp_items As System.Windows.Forms.GroupBox
    Friend WithEvents chk_zip_code As System.Windows.Forms.CheckBox
    Friend WithEvents chk_name_kana As System.Windows.Forms.CheckBox
    Friend WithEvents chk_name As System.Windows.Forms.CheckBox
    Friend WithEvents chk_address2 As System.Windows.Forms.CheckBox
    Friend WithEvents chk_phone As System.Windows.Forms.CheckBox
    Friend WithEvents chk_address1 As System.Windows.Forms.CheckBox
    Friend WithEvents chk_mail As System.Windows.Forms.CheckBox
    Friend WithEvents chk_mobile As System.Windows.Forms.CheckBox
    Friend WithEvents chk_fax As System.Windows.Forms.CheckBox
    Friend WithEvents chk_corporation_kind As System.Windows.Forms.CheckBox
    Friend WithEvents chk_sex As System.Windows.Forms.CheckBox
    Friend WithEvents SaveFDlg As System.Windows.Forms.SaveFileDialog
    Friend WithEvents chk_birthday As System.Windows.Forms.CheckBox

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.btn_cancel = New System.Windows.Forms.Button()
        Me.btn_output = New System.Windows.Forms.Button()
        Me.grp_items = New System.Windows.Forms.GroupBox()
        Me.chk_corporation_kind = New System.Windows.Forms.CheckBox()
        Me.chk_sex = New System.Windows.Forms.CheckBox()
        Me.chk_birthday = New System.Windows.Forms.CheckBox()
        Me.chk_mail = New System.Windows.Forms.CheckBox()
        Me.chk_mobile = New System.Windows.Forms.CheckBox()
        Me.chk_fax = New System.Windows.Forms.CheckBox()
        Me.chk_address2 = New System.Windows.Forms.CheckBox()
        Me.chk_phone = New System.Windows.Forms.CheckBox()
        Me.chk_address1 = New System.Windows.Forms.CheckBox()
        Me.chk_zip_code = New System.Windows.Forms.CheckBox()
        Me.chk_name_kana = New System.Windows.Forms.CheckBox()
        Me.chk_name = New System.Windows.Forms.CheckBox()
        Me.SaveFDlg = New System.Windows.Forms.SaveFileDialog()
        Me.grp_items.SuspendLayout()
        Me.SuspendLayout()
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(12, 24)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(336, 24)
        Me.Label2.TabIndex = 1
        Me.Label2.Text = "下記の顧客をCSV出力します。出力する項目を選択して、" & vbCrLf & "「CSV出力する」ボタンをクリックしてください。"
        '
        'btn_cancel
        '
        Me.btn_cancel.BackColor = System.Drawing.Color.Gainsboro
        Me.btn_cancel.Location = New System.Drawing.Point(208, 240)
        Me.btn_cancel.Name = "btn_cancel"
        Me.btn_cancel.Size = New System.Drawing.Size(96, 32)
        Me.btn_cancel.TabIndex = 12
        Me.btn_cancel.Text = "キャンセル"
        Me.btn_cancel.UseVisualStyleBackColor = False
        '
        'btn_output
        '
        Me.btn_output.BackColor = System.Drawing.Color.Gainsboro
        Me.btn_output.Location = New System.Drawing.Point(56, 240)
        Me.btn_output.Name = "btn_output"
        Me.btn_output.Size = New System.Drawing.Size(96, 32)
        Me.btn_output.TabIndex = 13
        Me.btn_output.Text = "CSV出力する"
        Me.btn_output.UseVisualStyleBackColor = False
        '
        'grp_items
        '
        Me.grp_items.BackColor = System.Drawing.Color.FromArgb(CType(CType(130, Byte), Integer), CType(CType(195, Byte), Integer), CType(CType(240, Byte), Integer))
        Me.grp_items.Controls.Add(Me.chk_corporation_kind)
        Me.grp_items.Controls.Add(Me.chk_sex)
        Me.grp_items.Controls.Add(Me.chk_birthday)
        Me.grp_items.Controls.Add(Me.chk_mail)
        Me.grp_items.Controls.Add(Me.chk_mobile)
        Me.grp_items.Controls.Add(Me.chk_fax)
        Me.grp_items.Controls.Add(Me.chk_address2)
        Me.grp_items.Controls.Add(Me.chk_phone)
        Me.grp_items.Controls.Add(Me.chk_address1)
        Me.grp_items.Controls.Add(Me.chk_zip_code)
        Me.grp_items.Controls.Add(Me.chk_name_kana)
        Me.grp_items.Controls.Add(Me.chk_name)
        Me.grp_items.Location = New System.Drawing.Point(12, 64)
        Me.grp_items.Name = "grp_items"
        Me.grp_items.Size = New System.Drawing.Size(336, 160)
        Me.grp_items.TabIndex = 18
        Me.grp_items.TabStop = False
        Me.grp_items.Text = "出力項目"
        '
        'chk_corporation_kind
        '
        Me.chk_corporation_kind.Checked = True
        Me.chk_corporation_kind.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chk_corporation_kind.Location = New System.Drawing.Point(225, 120)
        Me.chk_corporation_kind.Name = "chk_corporation_kind"
        Me.chk_corporation_kind.Size = New System.Drawing.Size(104, 24)
        Me.chk_corporation_kind.TabIndex = 19
        Me.chk_corporation_kind.Text = "個人法人区分"
        '
        'chk_sex
        '
        Me.chk_sex.Checked = True
        Me.chk_sex.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chk_sex.Location = New System.Drawing.Point(112, 120)
        Me.chk_sex.Name = "chk_sex"
        Me.chk_sex.Size = New System.Drawing.Size(64, 24)
        Me.chk_sex.TabIndex = 18
        Me.chk_sex.Text = "性別"
        '
        'chk_birthday
        '
        Me.chk_birthday.Checked = True
        Me.chk_birthday.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chk_birthday.Location = New System.Drawing.Point(24, 120)
        Me.chk_birthday.Name = "chk_birthday"
        Me.chk_birthday.Size = New System.Drawing.Size(80, 24)
        Me.chk_birthday.TabIndex = 17
        Me.chk_birthday.Text = "生年月日"
        '
        'chk_mail
        '
        Me.chk_mail.Checked = True
        Me.chk_mail.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chk_mail.Location = New System.Drawing.Point(225, 88)
        Me.chk_mail.Name = "chk_mail"
        Me.chk_mail.Size = New System.Drawing.Size(96, 24)
        Me.chk_mail.TabIndex = 16
        Me.chk_mail.Text = "メールアドレス"
        '
        'chk_mobile
        '
        Me.chk_mobile.Checked = True
        Me.chk_mobile.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chk_mobile.Location = New System.Drawing.Point(112, 88)
        Me.chk_mobile.Name = "chk_mobile"
        Me.chk_mobile.Size = New System.Drawing.Size(80, 24)
        Me.chk_mobile.TabIndex = 15
        Me.chk_mobile.Text = "電話番号2"
        '
        'chk_fax
        '
        Me.chk_fax.Checked = True
        Me.chk_fax.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chk_fax.Location = New System.Drawing.Point(24, 88)
        Me.chk_fax.Name = "chk_fax"
        Me.chk_fax.Size = New System.Drawing.Size(48, 24)
        Me.chk_fax.TabIndex = 14
        Me.chk_fax.Text = "FAX"
        '
        'chk_address2
        '
        Me.chk_address2.Checked = True
        Me.chk_address2.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chk_address2.Location = New System.Drawing.Point(112, 56)
        Me.chk_address2.Name = "chk_address2"
        Me.chk_address2.Size = New System.Drawing.Size(101, 24)
        Me.chk_address2.TabIndex = 13
        Me.chk_address2.Text = "マンション名など"
        '
        'chk_phone
        '
        Me.chk_phone.Checked = True
        Me.chk_phone.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chk_phone.Location = New System.Drawing.Point(225, 56)
        Me.chk_phone.Name = "chk_phone"
        Me.chk_phone.Size = New System.Drawing.Size(80, 24)
        Me.chk_phone.TabIndex = 12
        Me.chk_phone.Text = "電話番号1"
        '
        'chk_address1
        '
        Me.chk_address1.Checked = True
        Me.chk_address1.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chk_address1.Location = New System.Drawing.Point(24, 56)
        Me.chk_address1.Name = "chk_address1"
        Me.chk_address1.Size = New System.Drawing.Size(64, 24)
        Me.chk_address1.TabIndex = 11
        Me.chk_address1.Text = "住所"
        '
        'chk_zip_code
        '
        Me.chk_zip_code.Checked = True
        Me.chk_zip_code.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chk_zip_code.Location = New System.Drawing.Point(225, 24)
        Me.chk_zip_code.Name = "chk_zip_code"
        Me.chk_zip_code.Size = New System.Drawing.Size(80, 24)
        Me.chk_zip_code.TabIndex = 7
        Me.chk_zip_code.Text = "郵便番号"
        '
        'chk_name_kana
        '
        Me.chk_name_kana.Checked = True
        Me.chk_name_kana.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chk_name_kana.Location = New System.Drawing.Point(112, 24)
        Me.chk_name_kana.Name = "chk_name_kana"
        Me.chk_name_kana.Size = New System.Drawing.Size(80, 24)
        Me.chk_name_kana.TabIndex = 6
        Me.chk_name_kana.Text = "氏名(カナ)"
        '
        'chk_name
        '
        Me.chk_name.Checked = True
        Me.chk_name.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chk_name.Location = New System.Drawing.Point(24, 24)
        Me.chk_name.Name = "chk_name"
        Me.chk_name.Size = New System.Drawing.Size(48, 24)
        Me.chk_name.TabIndex = 5
        Me.chk_name.Text = "氏名"
        '
        'SaveFDlg
        '
        Me.SaveFDlg.Filter = "CSVファイル(*.csv)|*.csv"
        '
        'frm_output_csv
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 12)
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(200, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(360, 296)
        Me.Controls.Add(Me.grp_items)
        Me.Controls.Add(Me.btn_output)
        Me.Controls.Add(Me.btn_cancel)
        Me.Controls.Add(Me.Label2)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frm_output_csv"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "出力項目選択"
        Me.grp_items.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
End Class
