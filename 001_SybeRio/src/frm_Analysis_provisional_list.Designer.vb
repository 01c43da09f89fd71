<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frm_Analysis_provisional_list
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
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle6 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle7 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle8 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle9 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle10 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle11 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.btn_Input = New System.Windows.Forms.Button()
        Me.btn_check = New System.Windows.Forms.Button()
        Me.btn_download = New System.Windows.Forms.Button()
        Me.pic_rogo = New System.Windows.Forms.PictureBox()
        Me.btn_to_business_menu = New System.Windows.Forms.Button()
        Me.btn_top = New System.Windows.Forms.Button()
        Me.lbl_SearchString = New System.Windows.Forms.Label()
        Me.Label34 = New System.Windows.Forms.Label()
        Me.dg_provisional = New System.Windows.Forms.DataGridView()
        Me.col_check = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.col_No = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.col_customer_name = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.col_house_address = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.col_phone = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.col_construction_name = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.col_update = New System.Windows.Forms.DataGridViewButtonColumn()
        Me.col_del = New System.Windows.Forms.DataGridViewButtonColumn()
        Me.col_regist = New System.Windows.Forms.DataGridViewButtonColumn()
        Me.col_ID = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.col_business_cd = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.col_customer_cd = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.col_house_cd = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.btn_uncheck = New System.Windows.Forms.Button()
        Me.btn_Csv = New System.Windows.Forms.Button()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.grp_regist = New System.Windows.Forms.GroupBox()
        Me.rdo_One = New System.Windows.Forms.RadioButton()
        Me.rdo_Both = New System.Windows.Forms.RadioButton()
        Me.btn_regist = New System.Windows.Forms.Button()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.SaveFDlg = New System.Windows.Forms.SaveFileDialog()
        Me.btn_delete = New System.Windows.Forms.Button()
        CType(Me.pic_rogo, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dg_provisional, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grp_regist.SuspendLayout()
        Me.SuspendLayout()
        '
        'btn_Input
        '
        Me.btn_Input.BackColor = System.Drawing.Color.Gainsboro
        Me.btn_Input.Location = New System.Drawing.Point(629, 182)
        Me.btn_Input.Name = "btn_Input"
        Me.btn_Input.Size = New System.Drawing.Size(151, 30)
        Me.btn_Input.TabIndex = 4
        Me.btn_Input.Text = "画面から一覧に個別登録"
        Me.btn_Input.UseVisualStyleBackColor = False
        '
        'btn_check
        '
        Me.btn_check.BackColor = System.Drawing.Color.Gainsboro
        Me.btn_check.Location = New System.Drawing.Point(42, 182)
        Me.btn_check.Name = "btn_check"
        Me.btn_check.Size = New System.Drawing.Size(117, 30)
        Me.btn_check.TabIndex = 3
        Me.btn_check.Text = "全てにチェックをつける"
        Me.btn_check.UseVisualStyleBackColor = False
        '
        'btn_download
        '
        Me.btn_download.BackColor = System.Drawing.Color.Gainsboro
        Me.btn_download.Location = New System.Drawing.Point(629, 120)
        Me.btn_download.Name = "btn_download"
        Me.btn_download.Size = New System.Drawing.Size(310, 36)
        Me.btn_download.TabIndex = 237
        Me.btn_download.Text = "分析対象追加データ　登録用CSVフォーマットのダウンロード"
        Me.btn_download.UseVisualStyleBackColor = False
        '
        'pic_rogo
        '
        Me.pic_rogo.BackgroundImage = My.Resources.Resources.head_rogo_b
        Me.pic_rogo.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.pic_rogo.Location = New System.Drawing.Point(730, 0)
        Me.pic_rogo.Name = "pic_rogo"
        Me.pic_rogo.Size = New System.Drawing.Size(241, 44)
        Me.pic_rogo.TabIndex = 7
        Me.pic_rogo.TabStop = False
        '
        'btn_to_business_menu
        '
        Me.btn_to_business_menu.BackgroundImage = My.Resources.Resources.to_b
        Me.btn_to_business_menu.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.btn_to_business_menu.Location = New System.Drawing.Point(189, 8)
        Me.btn_to_business_menu.Name = "btn_to_business_menu"
        Me.btn_to_business_menu.Size = New System.Drawing.Size(183, 36)
        Me.btn_to_business_menu.TabIndex = 1
        '
        'btn_top
        '
        Me.btn_top.BackgroundImage = My.Resources.Resources.to_top
        Me.btn_top.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.btn_top.Location = New System.Drawing.Point(12, 8)
        Me.btn_top.Name = "btn_top"
        Me.btn_top.Size = New System.Drawing.Size(160, 36)
        Me.btn_top.TabIndex = 0
        '
        'lbl_SearchString
        '
        Me.lbl_SearchString.AutoSize = True
        Me.lbl_SearchString.Location = New System.Drawing.Point(843, 215)
        Me.lbl_SearchString.Name = "lbl_SearchString"
        Me.lbl_SearchString.Size = New System.Drawing.Size(86, 12)
        Me.lbl_SearchString.TabIndex = 240
        Me.lbl_SearchString.Text = "lbl_SearchString"
        Me.lbl_SearchString.Visible = False
        '
        'Label34
        '
        Me.Label34.Location = New System.Drawing.Point(39, 120)
        Me.Label34.Name = "Label34"
        Me.Label34.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label34.Size = New System.Drawing.Size(560, 17)
        Me.Label34.TabIndex = 242
        Me.Label34.Text = "お客様情報管理ソフトに登録されているデータに加え、分析のみに使用する工事データをここで確認するこ" & _
            "とができます。"
        '
        'dg_provisional
        '
        Me.dg_provisional.AllowUserToAddRows = False
        Me.dg_provisional.AllowUserToDeleteRows = False
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle1.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle1.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        DataGridViewCellStyle1.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle1.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dg_provisional.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle1
        Me.dg_provisional.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dg_provisional.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.col_check, Me.col_No, Me.col_customer_name, Me.col_house_address, Me.col_phone, Me.col_construction_name, Me.col_update, Me.col_del, Me.col_regist, Me.col_ID, Me.col_business_cd, Me.col_customer_cd, Me.col_house_cd})
        Me.dg_provisional.Location = New System.Drawing.Point(42, 230)
        Me.dg_provisional.MultiSelect = False
        Me.dg_provisional.Name = "dg_provisional"
        Me.dg_provisional.RowHeadersVisible = False
        Me.dg_provisional.RowTemplate.Height = 21
        Me.dg_provisional.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.dg_provisional.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.CellSelect
        Me.dg_provisional.Size = New System.Drawing.Size(897, 275)
        Me.dg_provisional.TabIndex = 244
        '
        'col_check
        '
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle2.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle2.NullValue = False
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.Color.Black
        Me.col_check.DefaultCellStyle = DataGridViewCellStyle2
        Me.col_check.Frozen = True
        Me.col_check.HeaderText = " 　"
        Me.col_check.Name = "col_check"
        Me.col_check.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.col_check.Width = 25
        '
        'col_No
        '
        Me.col_No.DataPropertyName = "DISP_NO"
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle3.BackColor = System.Drawing.Color.White
        DataGridViewCellStyle3.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle3.SelectionBackColor = System.Drawing.Color.White
        DataGridViewCellStyle3.SelectionForeColor = System.Drawing.Color.Black
        Me.col_No.DefaultCellStyle = DataGridViewCellStyle3
        Me.col_No.FillWeight = 60.0!
        Me.col_No.Frozen = True
        Me.col_No.HeaderText = "No."
        Me.col_No.Name = "col_No"
        Me.col_No.ReadOnly = True
        Me.col_No.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.col_No.Width = 45
        '
        'col_customer_name
        '
        Me.col_customer_name.DataPropertyName = "NAME"
        DataGridViewCellStyle4.SelectionBackColor = System.Drawing.Color.White
        DataGridViewCellStyle4.SelectionForeColor = System.Drawing.Color.Black
        Me.col_customer_name.DefaultCellStyle = DataGridViewCellStyle4
        Me.col_customer_name.Frozen = True
        Me.col_customer_name.HeaderText = "氏名"
        Me.col_customer_name.Name = "col_customer_name"
        Me.col_customer_name.ReadOnly = True
        '
        'col_house_address
        '
        Me.col_house_address.DataPropertyName = "ADDRESS"
        DataGridViewCellStyle5.BackColor = System.Drawing.Color.White
        DataGridViewCellStyle5.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle5.SelectionBackColor = System.Drawing.Color.White
        DataGridViewCellStyle5.SelectionForeColor = System.Drawing.Color.Black
        Me.col_house_address.DefaultCellStyle = DataGridViewCellStyle5
        Me.col_house_address.HeaderText = "住所"
        Me.col_house_address.Name = "col_house_address"
        Me.col_house_address.ReadOnly = True
        Me.col_house_address.Width = 320
        '
        'col_phone
        '
        Me.col_phone.DataPropertyName = "PHONE"
        DataGridViewCellStyle6.SelectionBackColor = System.Drawing.Color.White
        DataGridViewCellStyle6.SelectionForeColor = System.Drawing.Color.Black
        Me.col_phone.DefaultCellStyle = DataGridViewCellStyle6
        Me.col_phone.HeaderText = "電話番号1"
        Me.col_phone.Name = "col_phone"
        Me.col_phone.ReadOnly = True
        '
        'col_construction_name
        '
        Me.col_construction_name.DataPropertyName = "CONSTRUCTION_NAME"
        DataGridViewCellStyle7.BackColor = System.Drawing.Color.White
        DataGridViewCellStyle7.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle7.SelectionBackColor = System.Drawing.Color.White
        DataGridViewCellStyle7.SelectionForeColor = System.Drawing.Color.Black
        Me.col_construction_name.DefaultCellStyle = DataGridViewCellStyle7
        Me.col_construction_name.HeaderText = "工事名"
        Me.col_construction_name.Name = "col_construction_name"
        Me.col_construction_name.ReadOnly = True
        '
        'col_update
        '
        DataGridViewCellStyle8.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle8.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle8.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle8.NullValue = "修正"
        DataGridViewCellStyle8.SelectionBackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle8.SelectionForeColor = System.Drawing.Color.Black
        Me.col_update.DefaultCellStyle = DataGridViewCellStyle8
        Me.col_update.HeaderText = "修正"
        Me.col_update.Name = "col_update"
        Me.col_update.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.col_update.Text = "修正する"
        Me.col_update.Width = 60
        '
        'col_del
        '
        DataGridViewCellStyle9.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle9.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle9.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle9.NullValue = "削除"
        DataGridViewCellStyle9.SelectionBackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle9.SelectionForeColor = System.Drawing.Color.Black
        Me.col_del.DefaultCellStyle = DataGridViewCellStyle9
        Me.col_del.HeaderText = "削除"
        Me.col_del.Name = "col_del"
        Me.col_del.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.col_del.Text = "削除する"
        Me.col_del.Width = 60
        '
        'col_regist
        '
        DataGridViewCellStyle10.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle10.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle10.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle10.NullValue = "登録"
        DataGridViewCellStyle10.SelectionBackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle10.SelectionForeColor = System.Drawing.Color.Black
        Me.col_regist.DefaultCellStyle = DataGridViewCellStyle10
        Me.col_regist.HeaderText = "登録"
        Me.col_regist.Name = "col_regist"
        Me.col_regist.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.col_regist.Text = "登録する"
        Me.col_regist.Width = 60
        '
        'col_ID
        '
        Me.col_ID.DataPropertyName = "ID"
        DataGridViewCellStyle11.BackColor = System.Drawing.Color.White
        DataGridViewCellStyle11.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle11.SelectionBackColor = System.Drawing.Color.White
        DataGridViewCellStyle11.SelectionForeColor = System.Drawing.Color.Black
        Me.col_ID.DefaultCellStyle = DataGridViewCellStyle11
        Me.col_ID.HeaderText = "ID"
        Me.col_ID.Name = "col_ID"
        Me.col_ID.Visible = False
        '
        'col_business_cd
        '
        Me.col_business_cd.DataPropertyName = "BUSINESS_CD"
        Me.col_business_cd.HeaderText = "業務コード"
        Me.col_business_cd.Name = "col_business_cd"
        Me.col_business_cd.Visible = False
        '
        'col_customer_cd
        '
        Me.col_customer_cd.DataPropertyName = "CUSTOMER_CD"
        Me.col_customer_cd.HeaderText = "顧客コード"
        Me.col_customer_cd.Name = "col_customer_cd"
        Me.col_customer_cd.Visible = False
        '
        'col_house_cd
        '
        Me.col_house_cd.DataPropertyName = "HOUSE_CD"
        Me.col_house_cd.HeaderText = "物件コード"
        Me.col_house_cd.Name = "col_house_cd"
        Me.col_house_cd.Visible = False
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(39, 135)
        Me.Label2.Name = "Label2"
        Me.Label2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label2.Size = New System.Drawing.Size(560, 17)
        Me.Label2.TabIndex = 245
        Me.Label2.Text = "分析だけに使用するデータは、「CSVから登録」ボタンから一覧に登録してください。"
        '
        'Label3
        '
        Me.Label3.Location = New System.Drawing.Point(39, 150)
        Me.Label3.Name = "Label3"
        Me.Label3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label3.Size = New System.Drawing.Size(560, 17)
        Me.Label3.TabIndex = 246
        Me.Label3.Text = "データを追記する場合は、一度CSV出力したCSVファイルに対して、データを追記して再度アップロード" & _
            "してください。"
        '
        'btn_uncheck
        '
        Me.btn_uncheck.BackColor = System.Drawing.Color.Gainsboro
        Me.btn_uncheck.Location = New System.Drawing.Point(165, 182)
        Me.btn_uncheck.Name = "btn_uncheck"
        Me.btn_uncheck.Size = New System.Drawing.Size(117, 30)
        Me.btn_uncheck.TabIndex = 247
        Me.btn_uncheck.Text = "全てのチェックを外す"
        Me.btn_uncheck.UseVisualStyleBackColor = False
        '
        'btn_Csv
        '
        Me.btn_Csv.BackColor = System.Drawing.Color.Gainsboro
        Me.btn_Csv.Location = New System.Drawing.Point(788, 182)
        Me.btn_Csv.Name = "btn_Csv"
        Me.btn_Csv.Size = New System.Drawing.Size(151, 30)
        Me.btn_Csv.TabIndex = 248
        Me.btn_Csv.Text = "CSVから一覧に一括登録"
        Me.btn_Csv.UseVisualStyleBackColor = False
        '
        'Label4
        '
        Me.Label4.BackColor = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(170, Byte), Integer), CType(CType(150, Byte), Integer))
        Me.Label4.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 18.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label4.ForeColor = System.Drawing.Color.Black
        Me.Label4.Location = New System.Drawing.Point(12, 61)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(959, 34)
        Me.Label4.TabIndex = 249
        Me.Label4.Text = "分析対象追加データ一覧"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'grp_regist
        '
        Me.grp_regist.Controls.Add(Me.rdo_One)
        Me.grp_regist.Controls.Add(Me.rdo_Both)
        Me.grp_regist.Controls.Add(Me.btn_regist)
        Me.grp_regist.Controls.Add(Me.Label8)
        Me.grp_regist.Controls.Add(Me.Label7)
        Me.grp_regist.Controls.Add(Me.Label6)
        Me.grp_regist.Controls.Add(Me.Label5)
        Me.grp_regist.Controls.Add(Me.Label1)
        Me.grp_regist.Location = New System.Drawing.Point(32, 525)
        Me.grp_regist.Name = "grp_regist"
        Me.grp_regist.Size = New System.Drawing.Size(907, 137)
        Me.grp_regist.TabIndex = 250
        Me.grp_regist.TabStop = False
        '
        'rdo_One
        '
        Me.rdo_One.AutoSize = True
        Me.rdo_One.Location = New System.Drawing.Point(528, 81)
        Me.rdo_One.Name = "rdo_One"
        Me.rdo_One.Size = New System.Drawing.Size(168, 16)
        Me.rdo_One.TabIndex = 257
        Me.rdo_One.TabStop = True
        Me.rdo_One.Text = "顧客基本情報のみを登録する"
        Me.rdo_One.UseVisualStyleBackColor = True
        '
        'rdo_Both
        '
        Me.rdo_Both.AutoSize = True
        Me.rdo_Both.Location = New System.Drawing.Point(528, 59)
        Me.rdo_Both.Name = "rdo_Both"
        Me.rdo_Both.Size = New System.Drawing.Size(183, 16)
        Me.rdo_Both.TabIndex = 256
        Me.rdo_Both.TabStop = True
        Me.rdo_Both.Text = "顧客情報＋工事情報を登録する"
        Me.rdo_Both.UseVisualStyleBackColor = True
        '
        'btn_regist
        '
        Me.btn_regist.BackColor = System.Drawing.Color.Gainsboro
        Me.btn_regist.Location = New System.Drawing.Point(741, 63)
        Me.btn_regist.Name = "btn_regist"
        Me.btn_regist.Size = New System.Drawing.Size(133, 30)
        Me.btn_regist.TabIndex = 255
        Me.btn_regist.Text = "本登録する"
        Me.btn_regist.UseVisualStyleBackColor = False
        '
        'Label8
        '
        Me.Label8.ForeColor = System.Drawing.Color.Firebrick
        Me.Label8.Location = New System.Drawing.Point(49, 107)
        Me.Label8.Name = "Label8"
        Me.Label8.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label8.Size = New System.Drawing.Size(400, 17)
        Me.Label8.TabIndex = 254
        Me.Label8.Text = "登録後、記載内容を確認するようにしてください。"
        '
        'Label7
        '
        Me.Label7.ForeColor = System.Drawing.Color.Firebrick
        Me.Label7.Location = New System.Drawing.Point(49, 92)
        Me.Label7.Name = "Label7"
        Me.Label7.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label7.Size = New System.Drawing.Size(400, 17)
        Me.Label7.TabIndex = 253
        Me.Label7.Text = "※工事情報を登録する場合、登録に必要なデータを自動挿入していますので、"
        '
        'Label6
        '
        Me.Label6.Location = New System.Drawing.Point(49, 67)
        Me.Label6.Name = "Label6"
        Me.Label6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label6.Size = New System.Drawing.Size(400, 17)
        Me.Label6.TabIndex = 252
        Me.Label6.Text = "2通りの方法からお選びください。"
        '
        'Label5
        '
        Me.Label5.Location = New System.Drawing.Point(49, 52)
        Me.Label5.Name = "Label5"
        Me.Label5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label5.Size = New System.Drawing.Size(400, 17)
        Me.Label5.TabIndex = 251
        Me.Label5.Text = "チェックのついている分析対象データをお客様情報管理ソフトに本登録できます。"
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(170, Byte), Integer), CType(CType(150, Byte), Integer))
        Me.Label1.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.Black
        Me.Label1.Location = New System.Drawing.Point(4, 14)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(897, 23)
        Me.Label1.TabIndex = 250
        Me.Label1.Text = "分析対象追加データの本登録"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'SaveFDlg
        '
        Me.SaveFDlg.Filter = "CSV(*.csv)|*.csv"
        '
        'btn_delete
        '
        Me.btn_delete.BackColor = System.Drawing.Color.Gainsboro
        Me.btn_delete.Location = New System.Drawing.Point(288, 182)
        Me.btn_delete.Name = "btn_delete"
        Me.btn_delete.Size = New System.Drawing.Size(133, 30)
        Me.btn_delete.TabIndex = 256
        Me.btn_delete.Text = "チェックした項目の削除"
        Me.btn_delete.UseVisualStyleBackColor = False
        '
        'frm_Analysis_provisional_list
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(977, 697)
        Me.ControlBox = False
        Me.Controls.Add(Me.btn_delete)
        Me.Controls.Add(Me.grp_regist)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.btn_Csv)
        Me.Controls.Add(Me.btn_uncheck)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.dg_provisional)
        Me.Controls.Add(Me.Label34)
        Me.Controls.Add(Me.lbl_SearchString)
        Me.Controls.Add(Me.btn_download)
        Me.Controls.Add(Me.pic_rogo)
        Me.Controls.Add(Me.btn_to_business_menu)
        Me.Controls.Add(Me.btn_check)
        Me.Controls.Add(Me.btn_Input)
        Me.Controls.Add(Me.btn_top)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frm_Analysis_provisional_list"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        CType(Me.pic_rogo, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dg_provisional, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grp_regist.ResumeLayout(False)
        Me.grp_regist.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents btn_top As System.Windows.Forms.Button
    Friend WithEvents btn_Input As System.Windows.Forms.Button
    Friend WithEvents btn_check As System.Windows.Forms.Button
    Friend WithEvents btn_to_business_menu As System.Windows.Forms.Button
    Friend WithEvents pic_rogo As System.Windows.Forms.PictureBox
    Friend WithEvents btn_download As System.Windows.Forms.Button
    Friend WithEvents lbl_SearchString As System.Windows.Forms.Label
    Friend WithEvents Label34 As System.Windows.Forms.Label
    Friend WithEvents dg_provisional As System.Windows.Forms.DataGridView
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents btn_uncheck As System.Windows.Forms.Button
    Friend WithEvents btn_Csv As System.Windows.Forms.Button
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents grp_regist As System.Windows.Forms.GroupBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents btn_regist As System.Windows.Forms.Button
    Friend WithEvents rdo_One As System.Windows.Forms.RadioButton
    Friend WithEvents rdo_Both As System.Windows.Forms.RadioButton
    Friend WithEvents col_check As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents col_No As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents col_customer_name As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents col_house_address As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents col_phone As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents col_construction_name As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents col_update As System.Windows.Forms.DataGridViewButtonColumn
    Friend WithEvents col_del As System.Windows.Forms.DataGridViewButtonColumn
    Friend WithEvents col_regist As System.Windows.Forms.DataGridViewButtonColumn
    Friend WithEvents col_ID As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents col_business_cd As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents col_customer_cd As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents col_house_cd As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents SaveFDlg As System.Windows.Forms.SaveFileDialog
    Friend WithEvents btn_delete As System.Windows.Forms.Button
End Class
