<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frm_target_regist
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
        Me.btn_cancel = New System.Windows.Forms.Button()
        Me.btn_regist = New System.Windows.Forms.Button()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.cb_person = New System.Windows.Forms.ComboBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.txt_gross4 = New SybeRio.LimitTextBox()
        Me.txt_gross5 = New SybeRio.LimitTextBox()
        Me.txt_gross6 = New SybeRio.LimitTextBox()
        Me.txt_gross7 = New SybeRio.LimitTextBox()
        Me.txt_gross8 = New SybeRio.LimitTextBox()
        Me.txt_gross9 = New SybeRio.LimitTextBox()
        Me.txt_gross10 = New SybeRio.LimitTextBox()
        Me.txt_gross11 = New SybeRio.LimitTextBox()
        Me.txt_gross12 = New SybeRio.LimitTextBox()
        Me.txt_gross1 = New SybeRio.LimitTextBox()
        Me.txt_gross2 = New SybeRio.LimitTextBox()
        Me.txt_gross3 = New SybeRio.LimitTextBox()
        Me.txt_sale4 = New SybeRio.LimitTextBox()
        Me.txt_sale5 = New SybeRio.LimitTextBox()
        Me.txt_sale6 = New SybeRio.LimitTextBox()
        Me.txt_sale7 = New SybeRio.LimitTextBox()
        Me.txt_sale8 = New SybeRio.LimitTextBox()
        Me.txt_sale9 = New SybeRio.LimitTextBox()
        Me.txt_sale10 = New SybeRio.LimitTextBox()
        Me.txt_sale11 = New SybeRio.LimitTextBox()
        Me.txt_sale12 = New SybeRio.LimitTextBox()
        Me.txt_sale1 = New SybeRio.LimitTextBox()
        Me.txt_sale2 = New SybeRio.LimitTextBox()
        Me.txt_sale3 = New SybeRio.LimitTextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.SuspendLayout()
        '
        'btn_cancel
        '
        Me.btn_cancel.BackColor = System.Drawing.Color.Gainsboro
        Me.btn_cancel.Location = New System.Drawing.Point(526, 170)
        Me.btn_cancel.Name = "btn_cancel"
        Me.btn_cancel.Size = New System.Drawing.Size(108, 36)
        Me.btn_cancel.TabIndex = 184
        Me.btn_cancel.Text = "キャンセル"
        Me.btn_cancel.UseVisualStyleBackColor = False
        '
        'btn_regist
        '
        Me.btn_regist.BackColor = System.Drawing.Color.Gainsboro
        Me.btn_regist.Location = New System.Drawing.Point(340, 170)
        Me.btn_regist.Name = "btn_regist"
        Me.btn_regist.Size = New System.Drawing.Size(108, 36)
        Me.btn_regist.TabIndex = 183
        Me.btn_regist.Text = "登録"
        Me.btn_regist.UseVisualStyleBackColor = False
        '
        'Label3
        '
        Me.Label3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label3.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label3.ForeColor = System.Drawing.Color.Blue
        Me.Label3.Location = New System.Drawing.Point(23, 19)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(114, 23)
        Me.Label3.TabIndex = 189
        Me.Label3.Text = "担当者名"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'cb_person
        '
        Me.cb_person.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cb_person.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cb_person.FormattingEnabled = True
        Me.cb_person.Location = New System.Drawing.Point(137, 19)
        Me.cb_person.Name = "cb_person"
        Me.cb_person.Size = New System.Drawing.Size(380, 24)
        Me.cb_person.TabIndex = 192
        '
        'Label4
        '
        Me.Label4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label4.Location = New System.Drawing.Point(73, 62)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(74, 23)
        Me.Label4.TabIndex = 193
        Me.Label4.Text = "４月"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label5
        '
        Me.Label5.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label5.Location = New System.Drawing.Point(147, 62)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(74, 23)
        Me.Label5.TabIndex = 195
        Me.Label5.Text = "５月"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label6
        '
        Me.Label6.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label6.Location = New System.Drawing.Point(221, 62)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(74, 23)
        Me.Label6.TabIndex = 197
        Me.Label6.Text = "６月"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label7
        '
        Me.Label7.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label7.Location = New System.Drawing.Point(295, 62)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(74, 23)
        Me.Label7.TabIndex = 199
        Me.Label7.Text = "７月"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label8
        '
        Me.Label8.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label8.Location = New System.Drawing.Point(369, 62)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(74, 23)
        Me.Label8.TabIndex = 201
        Me.Label8.Text = "８月"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label9
        '
        Me.Label9.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label9.Location = New System.Drawing.Point(739, 62)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(74, 23)
        Me.Label9.TabIndex = 211
        Me.Label9.Text = "１月"
        Me.Label9.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label10
        '
        Me.Label10.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label10.Location = New System.Drawing.Point(665, 62)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(74, 23)
        Me.Label10.TabIndex = 209
        Me.Label10.Text = "１２月"
        Me.Label10.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label11
        '
        Me.Label11.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label11.Location = New System.Drawing.Point(591, 62)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(74, 23)
        Me.Label11.TabIndex = 207
        Me.Label11.Text = "１１月"
        Me.Label11.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label12
        '
        Me.Label12.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label12.Location = New System.Drawing.Point(517, 62)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(74, 23)
        Me.Label12.TabIndex = 205
        Me.Label12.Text = "１０月"
        Me.Label12.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label13
        '
        Me.Label13.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label13.Location = New System.Drawing.Point(443, 62)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(74, 23)
        Me.Label13.TabIndex = 203
        Me.Label13.Text = "９月"
        Me.Label13.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label17
        '
        Me.Label17.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label17.Location = New System.Drawing.Point(887, 62)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(74, 23)
        Me.Label17.TabIndex = 215
        Me.Label17.Text = "３月"
        Me.Label17.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label18
        '
        Me.Label18.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label18.Location = New System.Drawing.Point(813, 62)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(74, 23)
        Me.Label18.TabIndex = 213
        Me.Label18.Text = "２月"
        Me.Label18.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txt_gross4
        '
        Me.txt_gross4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt_gross4.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txt_gross4.LmitType = SybeRio.LimitTextBox.num_LmitType.NUMERIC
        Me.txt_gross4.Location = New System.Drawing.Point(73, 85)
        Me.txt_gross4.MaxLength = 8
        Me.txt_gross4.Name = "txt_gross4"
        Me.txt_gross4.Size = New System.Drawing.Size(74, 23)
        Me.txt_gross4.TabIndex = 241
        Me.txt_gross4.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txt_gross5
        '
        Me.txt_gross5.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt_gross5.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txt_gross5.LmitType = SybeRio.LimitTextBox.num_LmitType.NUMERIC
        Me.txt_gross5.Location = New System.Drawing.Point(147, 85)
        Me.txt_gross5.MaxLength = 8
        Me.txt_gross5.Name = "txt_gross5"
        Me.txt_gross5.Size = New System.Drawing.Size(74, 23)
        Me.txt_gross5.TabIndex = 242
        Me.txt_gross5.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txt_gross6
        '
        Me.txt_gross6.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt_gross6.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txt_gross6.LmitType = SybeRio.LimitTextBox.num_LmitType.NUMERIC
        Me.txt_gross6.Location = New System.Drawing.Point(221, 85)
        Me.txt_gross6.MaxLength = 8
        Me.txt_gross6.Name = "txt_gross6"
        Me.txt_gross6.Size = New System.Drawing.Size(74, 23)
        Me.txt_gross6.TabIndex = 243
        Me.txt_gross6.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txt_gross7
        '
        Me.txt_gross7.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt_gross7.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txt_gross7.LmitType = SybeRio.LimitTextBox.num_LmitType.NUMERIC
        Me.txt_gross7.Location = New System.Drawing.Point(295, 85)
        Me.txt_gross7.MaxLength = 8
        Me.txt_gross7.Name = "txt_gross7"
        Me.txt_gross7.Size = New System.Drawing.Size(74, 23)
        Me.txt_gross7.TabIndex = 244
        Me.txt_gross7.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txt_gross8
        '
        Me.txt_gross8.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt_gross8.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txt_gross8.LmitType = SybeRio.LimitTextBox.num_LmitType.NUMERIC
        Me.txt_gross8.Location = New System.Drawing.Point(369, 85)
        Me.txt_gross8.MaxLength = 8
        Me.txt_gross8.Name = "txt_gross8"
        Me.txt_gross8.Size = New System.Drawing.Size(74, 23)
        Me.txt_gross8.TabIndex = 245
        Me.txt_gross8.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txt_gross9
        '
        Me.txt_gross9.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt_gross9.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txt_gross9.LmitType = SybeRio.LimitTextBox.num_LmitType.NUMERIC
        Me.txt_gross9.Location = New System.Drawing.Point(443, 85)
        Me.txt_gross9.MaxLength = 8
        Me.txt_gross9.Name = "txt_gross9"
        Me.txt_gross9.Size = New System.Drawing.Size(74, 23)
        Me.txt_gross9.TabIndex = 246
        Me.txt_gross9.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txt_gross10
        '
        Me.txt_gross10.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt_gross10.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txt_gross10.LmitType = SybeRio.LimitTextBox.num_LmitType.NUMERIC
        Me.txt_gross10.Location = New System.Drawing.Point(517, 85)
        Me.txt_gross10.MaxLength = 8
        Me.txt_gross10.Name = "txt_gross10"
        Me.txt_gross10.Size = New System.Drawing.Size(74, 23)
        Me.txt_gross10.TabIndex = 247
        Me.txt_gross10.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txt_gross11
        '
        Me.txt_gross11.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt_gross11.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txt_gross11.LmitType = SybeRio.LimitTextBox.num_LmitType.NUMERIC
        Me.txt_gross11.Location = New System.Drawing.Point(591, 85)
        Me.txt_gross11.MaxLength = 8
        Me.txt_gross11.Name = "txt_gross11"
        Me.txt_gross11.Size = New System.Drawing.Size(74, 23)
        Me.txt_gross11.TabIndex = 248
        Me.txt_gross11.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txt_gross12
        '
        Me.txt_gross12.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt_gross12.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txt_gross12.LmitType = SybeRio.LimitTextBox.num_LmitType.NUMERIC
        Me.txt_gross12.Location = New System.Drawing.Point(665, 85)
        Me.txt_gross12.MaxLength = 8
        Me.txt_gross12.Name = "txt_gross12"
        Me.txt_gross12.Size = New System.Drawing.Size(74, 23)
        Me.txt_gross12.TabIndex = 249
        Me.txt_gross12.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txt_gross1
        '
        Me.txt_gross1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt_gross1.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txt_gross1.LmitType = SybeRio.LimitTextBox.num_LmitType.NUMERIC
        Me.txt_gross1.Location = New System.Drawing.Point(739, 85)
        Me.txt_gross1.MaxLength = 8
        Me.txt_gross1.Name = "txt_gross1"
        Me.txt_gross1.Size = New System.Drawing.Size(74, 23)
        Me.txt_gross1.TabIndex = 250
        Me.txt_gross1.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txt_gross2
        '
        Me.txt_gross2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt_gross2.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txt_gross2.LmitType = SybeRio.LimitTextBox.num_LmitType.NUMERIC
        Me.txt_gross2.Location = New System.Drawing.Point(813, 85)
        Me.txt_gross2.MaxLength = 8
        Me.txt_gross2.Name = "txt_gross2"
        Me.txt_gross2.Size = New System.Drawing.Size(74, 23)
        Me.txt_gross2.TabIndex = 251
        Me.txt_gross2.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txt_gross3
        '
        Me.txt_gross3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt_gross3.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txt_gross3.LmitType = SybeRio.LimitTextBox.num_LmitType.NUMERIC
        Me.txt_gross3.Location = New System.Drawing.Point(887, 85)
        Me.txt_gross3.MaxLength = 8
        Me.txt_gross3.Name = "txt_gross3"
        Me.txt_gross3.Size = New System.Drawing.Size(74, 23)
        Me.txt_gross3.TabIndex = 252
        Me.txt_gross3.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txt_sale4
        '
        Me.txt_sale4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt_sale4.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txt_sale4.LmitType = SybeRio.LimitTextBox.num_LmitType.NUMERIC
        Me.txt_sale4.Location = New System.Drawing.Point(73, 108)
        Me.txt_sale4.MaxLength = 8
        Me.txt_sale4.Name = "txt_sale4"
        Me.txt_sale4.Size = New System.Drawing.Size(74, 23)
        Me.txt_sale4.TabIndex = 253
        Me.txt_sale4.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txt_sale5
        '
        Me.txt_sale5.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt_sale5.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txt_sale5.LmitType = SybeRio.LimitTextBox.num_LmitType.NUMERIC
        Me.txt_sale5.Location = New System.Drawing.Point(147, 108)
        Me.txt_sale5.MaxLength = 8
        Me.txt_sale5.Name = "txt_sale5"
        Me.txt_sale5.Size = New System.Drawing.Size(74, 23)
        Me.txt_sale5.TabIndex = 254
        Me.txt_sale5.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txt_sale6
        '
        Me.txt_sale6.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt_sale6.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txt_sale6.LmitType = SybeRio.LimitTextBox.num_LmitType.NUMERIC
        Me.txt_sale6.Location = New System.Drawing.Point(221, 108)
        Me.txt_sale6.MaxLength = 8
        Me.txt_sale6.Name = "txt_sale6"
        Me.txt_sale6.Size = New System.Drawing.Size(74, 23)
        Me.txt_sale6.TabIndex = 255
        Me.txt_sale6.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txt_sale7
        '
        Me.txt_sale7.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt_sale7.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txt_sale7.LmitType = SybeRio.LimitTextBox.num_LmitType.NUMERIC
        Me.txt_sale7.Location = New System.Drawing.Point(295, 108)
        Me.txt_sale7.MaxLength = 8
        Me.txt_sale7.Name = "txt_sale7"
        Me.txt_sale7.Size = New System.Drawing.Size(74, 23)
        Me.txt_sale7.TabIndex = 256
        Me.txt_sale7.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txt_sale8
        '
        Me.txt_sale8.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt_sale8.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txt_sale8.LmitType = SybeRio.LimitTextBox.num_LmitType.NUMERIC
        Me.txt_sale8.Location = New System.Drawing.Point(369, 108)
        Me.txt_sale8.MaxLength = 8
        Me.txt_sale8.Name = "txt_sale8"
        Me.txt_sale8.Size = New System.Drawing.Size(74, 23)
        Me.txt_sale8.TabIndex = 257
        Me.txt_sale8.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txt_sale9
        '
        Me.txt_sale9.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt_sale9.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txt_sale9.LmitType = SybeRio.LimitTextBox.num_LmitType.NUMERIC
        Me.txt_sale9.Location = New System.Drawing.Point(443, 108)
        Me.txt_sale9.MaxLength = 8
        Me.txt_sale9.Name = "txt_sale9"
        Me.txt_sale9.Size = New System.Drawing.Size(74, 23)
        Me.txt_sale9.TabIndex = 258
        Me.txt_sale9.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txt_sale10
        '
        Me.txt_sale10.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt_sale10.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txt_sale10.LmitType = SybeRio.LimitTextBox.num_LmitType.NUMERIC
        Me.txt_sale10.Location = New System.Drawing.Point(517, 108)
        Me.txt_sale10.MaxLength = 8
        Me.txt_sale10.Name = "txt_sale10"
        Me.txt_sale10.Size = New System.Drawing.Size(74, 23)
        Me.txt_sale10.TabIndex = 259
        Me.txt_sale10.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txt_sale11
        '
        Me.txt_sale11.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt_sale11.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txt_sale11.LmitType = SybeRio.LimitTextBox.num_LmitType.NUMERIC
        Me.txt_sale11.Location = New System.Drawing.Point(591, 108)
        Me.txt_sale11.MaxLength = 8
        Me.txt_sale11.Name = "txt_sale11"
        Me.txt_sale11.Size = New System.Drawing.Size(74, 23)
        Me.txt_sale11.TabIndex = 260
        Me.txt_sale11.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txt_sale12
        '
        Me.txt_sale12.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt_sale12.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txt_sale12.LmitType = SybeRio.LimitTextBox.num_LmitType.NUMERIC
        Me.txt_sale12.Location = New System.Drawing.Point(665, 108)
        Me.txt_sale12.MaxLength = 8
        Me.txt_sale12.Name = "txt_sale12"
        Me.txt_sale12.Size = New System.Drawing.Size(74, 23)
        Me.txt_sale12.TabIndex = 261
        Me.txt_sale12.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txt_sale1
        '
        Me.txt_sale1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt_sale1.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txt_sale1.LmitType = SybeRio.LimitTextBox.num_LmitType.NUMERIC
        Me.txt_sale1.Location = New System.Drawing.Point(739, 108)
        Me.txt_sale1.MaxLength = 8
        Me.txt_sale1.Name = "txt_sale1"
        Me.txt_sale1.Size = New System.Drawing.Size(74, 23)
        Me.txt_sale1.TabIndex = 262
        Me.txt_sale1.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txt_sale2
        '
        Me.txt_sale2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt_sale2.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txt_sale2.LmitType = SybeRio.LimitTextBox.num_LmitType.NUMERIC
        Me.txt_sale2.Location = New System.Drawing.Point(813, 108)
        Me.txt_sale2.MaxLength = 8
        Me.txt_sale2.Name = "txt_sale2"
        Me.txt_sale2.Size = New System.Drawing.Size(74, 23)
        Me.txt_sale2.TabIndex = 263
        Me.txt_sale2.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txt_sale3
        '
        Me.txt_sale3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt_sale3.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txt_sale3.LmitType = SybeRio.LimitTextBox.num_LmitType.NUMERIC
        Me.txt_sale3.Location = New System.Drawing.Point(887, 108)
        Me.txt_sale3.MaxLength = 8
        Me.txt_sale3.Name = "txt_sale3"
        Me.txt_sale3.Size = New System.Drawing.Size(74, 23)
        Me.txt_sale3.TabIndex = 264
        Me.txt_sale3.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label1
        '
        Me.Label1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label1.Location = New System.Drawing.Point(14, 85)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(59, 23)
        Me.Label1.TabIndex = 265
        Me.Label1.Text = "粗利額"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label2
        '
        Me.Label2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label2.Location = New System.Drawing.Point(14, 108)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(59, 23)
        Me.Label2.TabIndex = 266
        Me.Label2.Text = "売上額"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'frm_target_regist
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(220, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(230, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(974, 223)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.txt_sale3)
        Me.Controls.Add(Me.txt_sale2)
        Me.Controls.Add(Me.txt_sale1)
        Me.Controls.Add(Me.txt_sale12)
        Me.Controls.Add(Me.txt_sale11)
        Me.Controls.Add(Me.txt_sale10)
        Me.Controls.Add(Me.txt_sale9)
        Me.Controls.Add(Me.txt_sale8)
        Me.Controls.Add(Me.txt_sale7)
        Me.Controls.Add(Me.txt_sale6)
        Me.Controls.Add(Me.txt_sale5)
        Me.Controls.Add(Me.txt_sale4)
        Me.Controls.Add(Me.txt_gross3)
        Me.Controls.Add(Me.txt_gross2)
        Me.Controls.Add(Me.txt_gross1)
        Me.Controls.Add(Me.txt_gross12)
        Me.Controls.Add(Me.txt_gross11)
        Me.Controls.Add(Me.txt_gross10)
        Me.Controls.Add(Me.txt_gross9)
        Me.Controls.Add(Me.txt_gross8)
        Me.Controls.Add(Me.txt_gross7)
        Me.Controls.Add(Me.txt_gross6)
        Me.Controls.Add(Me.txt_gross5)
        Me.Controls.Add(Me.txt_gross4)
        Me.Controls.Add(Me.Label17)
        Me.Controls.Add(Me.Label18)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.Label10)
        Me.Controls.Add(Me.Label11)
        Me.Controls.Add(Me.Label12)
        Me.Controls.Add(Me.Label13)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.cb_person)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.btn_cancel)
        Me.Controls.Add(Me.btn_regist)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frm_target_regist"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "担当者目標情報登録"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents btn_cancel As System.Windows.Forms.Button
    Friend WithEvents btn_regist As System.Windows.Forms.Button
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents cb_person As System.Windows.Forms.ComboBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents txt_gross4 As SybeRio.LimitTextBox
    Friend WithEvents txt_gross5 As SybeRio.LimitTextBox
    Friend WithEvents txt_gross6 As SybeRio.LimitTextBox
    Friend WithEvents txt_gross7 As SybeRio.LimitTextBox
    Friend WithEvents txt_gross8 As SybeRio.LimitTextBox
    Friend WithEvents txt_gross9 As SybeRio.LimitTextBox
    Friend WithEvents txt_gross10 As SybeRio.LimitTextBox
    Friend WithEvents txt_gross11 As SybeRio.LimitTextBox
    Friend WithEvents txt_gross12 As SybeRio.LimitTextBox
    Friend WithEvents txt_gross1 As SybeRio.LimitTextBox
    Friend WithEvents txt_gross2 As SybeRio.LimitTextBox
    Friend WithEvents txt_gross3 As SybeRio.LimitTextBox
    Friend WithEvents txt_sale4 As SybeRio.LimitTextBox
    Friend WithEvents txt_sale5 As SybeRio.LimitTextBox
    Friend WithEvents txt_sale6 As SybeRio.LimitTextBox
    Friend WithEvents txt_sale7 As SybeRio.LimitTextBox
    Friend WithEvents txt_sale8 As SybeRio.LimitTextBox
    Friend WithEvents txt_sale9 As SybeRio.LimitTextBox
    Friend WithEvents txt_sale10 As SybeRio.LimitTextBox
    Friend WithEvents txt_sale11 As SybeRio.LimitTextBox
    Friend WithEvents txt_sale12 As SybeRio.LimitTextBox
    Friend WithEvents txt_sale1 As SybeRio.LimitTextBox
    Friend WithEvents txt_sale2 As SybeRio.LimitTextBox
    Friend WithEvents txt_sale3 As SybeRio.LimitTextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
End Class
