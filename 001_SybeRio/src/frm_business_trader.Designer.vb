<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frm_business_trader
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

    'Windows フォーム デザイナーで必要です。
    Private components As System.ComponentModel.IContainer

    'メモ: 以下のプロシージャは Windows フォーム デザイナーで必要です。
    'Windows フォーム デザイナーを使用して変更できます。  
    'コード エディターを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.Label20 = New System.Windows.Forms.Label
        Me.Label19 = New System.Windows.Forms.Label
        Me.cmb_trader = New System.Windows.Forms.ComboBox
        Me.cmb_gyousyu = New System.Windows.Forms.ComboBox
        Me.btn_regist = New System.Windows.Forms.Button
        Me.txt_memo = New System.Windows.Forms.TextBox
        Me.txt_person = New System.Windows.Forms.TextBox
        Me.Label40 = New System.Windows.Forms.Label
        Me.Label41 = New System.Windows.Forms.Label
        Me.Label42 = New System.Windows.Forms.Label
        Me.Label43 = New System.Windows.Forms.Label
        Me.Label44 = New System.Windows.Forms.Label
        Me.Label45 = New System.Windows.Forms.Label
        Me.btn_cancel = New System.Windows.Forms.Button
        Me.txt_construction_name = New System.Windows.Forms.TextBox
        Me.Label17 = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.Button1 = New System.Windows.Forms.Button
        Me.txt_name_kana = New SybeRio.LimitTextBox
        Me.txt_order_money = New SybeRio.LimitTextBox
        Me.txt_phone_middle = New SybeRio.LimitTextBox
        Me.txt_phone_top = New SybeRio.LimitTextBox
        Me.txt_phone_bottom = New SybeRio.LimitTextBox
        Me.Label7 = New System.Windows.Forms.Label
        Me.SuspendLayout()
        '
        'Label20
        '
        Me.Label20.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label20.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label20.Location = New System.Drawing.Point(243, 137)
        Me.Label20.Name = "Label20"
        Me.Label20.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label20.Size = New System.Drawing.Size(16, 23)
        Me.Label20.TabIndex = 189
        Me.Label20.Text = "-"
        Me.Label20.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label19
        '
        Me.Label19.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label19.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label19.Location = New System.Drawing.Point(179, 137)
        Me.Label19.Name = "Label19"
        Me.Label19.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label19.Size = New System.Drawing.Size(16, 23)
        Me.Label19.TabIndex = 188
        Me.Label19.Text = "-"
        Me.Label19.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'cmb_trader
        '
        Me.cmb_trader.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmb_trader.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cmb_trader.Location = New System.Drawing.Point(131, 90)
        Me.cmb_trader.Name = "cmb_trader"
        Me.cmb_trader.Size = New System.Drawing.Size(336, 24)
        Me.cmb_trader.TabIndex = 5
        '
        'cmb_gyousyu
        '
        Me.cmb_gyousyu.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmb_gyousyu.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cmb_gyousyu.Location = New System.Drawing.Point(131, 42)
        Me.cmb_gyousyu.Name = "cmb_gyousyu"
        Me.cmb_gyousyu.Size = New System.Drawing.Size(336, 24)
        Me.cmb_gyousyu.TabIndex = 2
        '
        'btn_regist
        '
        Me.btn_regist.BackColor = System.Drawing.Color.Gainsboro
        Me.btn_regist.Location = New System.Drawing.Point(68, 271)
        Me.btn_regist.Name = "btn_regist"
        Me.btn_regist.Size = New System.Drawing.Size(132, 42)
        Me.btn_regist.TabIndex = 12
        Me.btn_regist.Text = "登録"
        Me.btn_regist.UseVisualStyleBackColor = False
        '
        'txt_memo
        '
        Me.txt_memo.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt_memo.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txt_memo.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.txt_memo.Location = New System.Drawing.Point(131, 160)
        Me.txt_memo.MaxLength = 200
        Me.txt_memo.Multiline = True
        Me.txt_memo.Name = "txt_memo"
        Me.txt_memo.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txt_memo.Size = New System.Drawing.Size(336, 76)
        Me.txt_memo.TabIndex = 10
        '
        'txt_person
        '
        Me.txt_person.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt_person.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txt_person.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.txt_person.Location = New System.Drawing.Point(131, 114)
        Me.txt_person.MaxLength = 40
        Me.txt_person.Name = "txt_person"
        Me.txt_person.Size = New System.Drawing.Size(336, 23)
        Me.txt_person.TabIndex = 6
        '
        'Label40
        '
        Me.Label40.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label40.Location = New System.Drawing.Point(29, 160)
        Me.Label40.Name = "Label40"
        Me.Label40.Size = New System.Drawing.Size(102, 76)
        Me.Label40.TabIndex = 187
        Me.Label40.Text = "メモ" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "(200文字)"
        Me.Label40.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label41
        '
        Me.Label41.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label41.Location = New System.Drawing.Point(29, 137)
        Me.Label41.Name = "Label41"
        Me.Label41.Size = New System.Drawing.Size(102, 23)
        Me.Label41.TabIndex = 186
        Me.Label41.Text = "電話番号"
        Me.Label41.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label42
        '
        Me.Label42.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label42.Location = New System.Drawing.Point(29, 114)
        Me.Label42.Name = "Label42"
        Me.Label42.Size = New System.Drawing.Size(102, 23)
        Me.Label42.TabIndex = 185
        Me.Label42.Text = "施工担当者"
        Me.Label42.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label43
        '
        Me.Label43.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label43.Location = New System.Drawing.Point(29, 90)
        Me.Label43.Name = "Label43"
        Me.Label43.Size = New System.Drawing.Size(102, 24)
        Me.Label43.TabIndex = 184
        Me.Label43.Text = "施工業者"
        Me.Label43.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label44
        '
        Me.Label44.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label44.Location = New System.Drawing.Point(29, 42)
        Me.Label44.Name = "Label44"
        Me.Label44.Size = New System.Drawing.Size(102, 24)
        Me.Label44.TabIndex = 183
        Me.Label44.Text = "業種"
        Me.Label44.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label45
        '
        Me.Label45.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label45.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label45.ForeColor = System.Drawing.Color.Blue
        Me.Label45.Location = New System.Drawing.Point(29, 18)
        Me.Label45.Name = "Label45"
        Me.Label45.Size = New System.Drawing.Size(102, 24)
        Me.Label45.TabIndex = 182
        Me.Label45.Text = "工事名"
        Me.Label45.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'btn_cancel
        '
        Me.btn_cancel.BackColor = System.Drawing.Color.Gainsboro
        Me.btn_cancel.Location = New System.Drawing.Point(290, 271)
        Me.btn_cancel.Name = "btn_cancel"
        Me.btn_cancel.Size = New System.Drawing.Size(132, 42)
        Me.btn_cancel.TabIndex = 13
        Me.btn_cancel.Text = "キャンセル"
        Me.btn_cancel.UseVisualStyleBackColor = False
        '
        'txt_construction_name
        '
        Me.txt_construction_name.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt_construction_name.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txt_construction_name.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.txt_construction_name.Location = New System.Drawing.Point(131, 18)
        Me.txt_construction_name.MaxLength = 40
        Me.txt_construction_name.Name = "txt_construction_name"
        Me.txt_construction_name.Size = New System.Drawing.Size(336, 23)
        Me.txt_construction_name.TabIndex = 1
        '
        'Label17
        '
        Me.Label17.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label17.Location = New System.Drawing.Point(29, 236)
        Me.Label17.Name = "Label17"
        Me.Label17.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label17.Size = New System.Drawing.Size(102, 23)
        Me.Label17.TabIndex = 284
        Me.Label17.Text = "発注金額"
        Me.Label17.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(382, 241)
        Me.Label1.Name = "Label1"
        Me.Label1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label1.Size = New System.Drawing.Size(22, 23)
        Me.Label1.TabIndex = 285
        Me.Label1.Text = "円"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label2
        '
        Me.Label2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label2.Location = New System.Drawing.Point(29, 66)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(102, 24)
        Me.Label2.TabIndex = 287
        Me.Label2.Text = "業者カナに"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Button1
        '
        Me.Button1.BackColor = System.Drawing.Color.Gainsboro
        Me.Button1.Location = New System.Drawing.Point(406, 67)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(60, 23)
        Me.Button1.TabIndex = 4
        Me.Button1.Text = "検索"
        Me.Button1.UseVisualStyleBackColor = False
        '
        'txt_name_kana
        '
        Me.txt_name_kana.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt_name_kana.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txt_name_kana.ImeMode = System.Windows.Forms.ImeMode.Katakana
        Me.txt_name_kana.LmitType = SybeRio.LimitTextBox.num_LmitType.ZENKAKU_KANA
        Me.txt_name_kana.Location = New System.Drawing.Point(131, 67)
        Me.txt_name_kana.MaxLength = 40
        Me.txt_name_kana.Name = "txt_name_kana"
        Me.txt_name_kana.Size = New System.Drawing.Size(222, 23)
        Me.txt_name_kana.TabIndex = 3
        '
        'txt_order_money
        '
        Me.txt_order_money.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt_order_money.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txt_order_money.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txt_order_money.LmitType = SybeRio.LimitTextBox.num_LmitType.DECIMAL_NUM
        Me.txt_order_money.Location = New System.Drawing.Point(131, 236)
        Me.txt_order_money.MaxLength = 8
        Me.txt_order_money.Name = "txt_order_money"
        Me.txt_order_money.Size = New System.Drawing.Size(251, 23)
        Me.txt_order_money.TabIndex = 11
        Me.txt_order_money.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txt_phone_middle
        '
        Me.txt_phone_middle.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt_phone_middle.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txt_phone_middle.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txt_phone_middle.LmitType = SybeRio.LimitTextBox.num_LmitType.NUMERIC
        Me.txt_phone_middle.Location = New System.Drawing.Point(195, 137)
        Me.txt_phone_middle.MaxLength = 4
        Me.txt_phone_middle.Name = "txt_phone_middle"
        Me.txt_phone_middle.Size = New System.Drawing.Size(48, 23)
        Me.txt_phone_middle.TabIndex = 8
        Me.txt_phone_middle.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txt_phone_top
        '
        Me.txt_phone_top.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt_phone_top.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txt_phone_top.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txt_phone_top.LmitType = SybeRio.LimitTextBox.num_LmitType.NUMERIC
        Me.txt_phone_top.Location = New System.Drawing.Point(131, 137)
        Me.txt_phone_top.MaxLength = 5
        Me.txt_phone_top.Name = "txt_phone_top"
        Me.txt_phone_top.Size = New System.Drawing.Size(48, 23)
        Me.txt_phone_top.TabIndex = 7
        Me.txt_phone_top.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txt_phone_bottom
        '
        Me.txt_phone_bottom.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt_phone_bottom.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txt_phone_bottom.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txt_phone_bottom.LmitType = SybeRio.LimitTextBox.num_LmitType.NUMERIC
        Me.txt_phone_bottom.Location = New System.Drawing.Point(259, 137)
        Me.txt_phone_bottom.MaxLength = 4
        Me.txt_phone_bottom.Name = "txt_phone_bottom"
        Me.txt_phone_bottom.Size = New System.Drawing.Size(48, 23)
        Me.txt_phone_bottom.TabIndex = 9
        Me.txt_phone_bottom.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label7
        '
        Me.Label7.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label7.Location = New System.Drawing.Point(353, 67)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(53, 23)
        Me.Label7.TabIndex = 293
        Me.Label7.Text = "を含む"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'frm_business_trader
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Inherit
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(496, 325)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.txt_name_kana)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.txt_order_money)
        Me.Controls.Add(Me.Label17)
        Me.Controls.Add(Me.txt_construction_name)
        Me.Controls.Add(Me.Label20)
        Me.Controls.Add(Me.Label19)
        Me.Controls.Add(Me.txt_phone_middle)
        Me.Controls.Add(Me.txt_phone_top)
        Me.Controls.Add(Me.cmb_trader)
        Me.Controls.Add(Me.cmb_gyousyu)
        Me.Controls.Add(Me.btn_regist)
        Me.Controls.Add(Me.txt_memo)
        Me.Controls.Add(Me.txt_person)
        Me.Controls.Add(Me.Label40)
        Me.Controls.Add(Me.Label41)
        Me.Controls.Add(Me.Label42)
        Me.Controls.Add(Me.Label43)
        Me.Controls.Add(Me.Label44)
        Me.Controls.Add(Me.Label45)
        Me.Controls.Add(Me.btn_cancel)
        Me.Controls.Add(Me.txt_phone_bottom)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frm_business_trader"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "協力業者情報登録"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents txt_phone_middle As SybeRio.LimitTextBox
    Friend WithEvents txt_phone_top As SybeRio.LimitTextBox
    Friend WithEvents cmb_trader As System.Windows.Forms.ComboBox
    Friend WithEvents cmb_gyousyu As System.Windows.Forms.ComboBox
    Friend WithEvents btn_regist As System.Windows.Forms.Button
    Friend WithEvents txt_memo As System.Windows.Forms.TextBox
    Friend WithEvents txt_person As System.Windows.Forms.TextBox
    Friend WithEvents Label40 As System.Windows.Forms.Label
    Friend WithEvents Label41 As System.Windows.Forms.Label
    Friend WithEvents Label42 As System.Windows.Forms.Label
    Friend WithEvents Label43 As System.Windows.Forms.Label
    Friend WithEvents Label44 As System.Windows.Forms.Label
    Friend WithEvents Label45 As System.Windows.Forms.Label
    Friend WithEvents btn_cancel As System.Windows.Forms.Button
    Friend WithEvents txt_phone_bottom As SybeRio.LimitTextBox
    Friend WithEvents txt_construction_name As System.Windows.Forms.TextBox
    Friend WithEvents txt_order_money As SybeRio.LimitTextBox
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents txt_name_kana As SybeRio.LimitTextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents Label7 As System.Windows.Forms.Label
End Class
