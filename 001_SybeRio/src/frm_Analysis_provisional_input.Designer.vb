<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frm_Analysis_provisional_input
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
    'コード エディタを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.Label20 = New System.Windows.Forms.Label
        Me.Label19 = New System.Windows.Forms.Label
        Me.cmb_KJT = New System.Windows.Forms.ComboBox
        Me.cmb_JNK = New System.Windows.Forms.ComboBox
        Me.btn_regist = New System.Windows.Forms.Button
        Me.lbl_phone = New System.Windows.Forms.Label
        Me.lbl_receptionist_name = New System.Windows.Forms.Label
        Me.lbl_cost = New System.Windows.Forms.Label
        Me.lbl_JNK = New System.Windows.Forms.Label
        Me.lbl_construction_name = New System.Windows.Forms.Label
        Me.btn_cancel = New System.Windows.Forms.Button
        Me.txt_construction_name = New System.Windows.Forms.TextBox
        Me.lbl_order_money = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label5 = New System.Windows.Forms.Label
        Me.Label6 = New System.Windows.Forms.Label
        Me.cmb_receptionist_day = New System.Windows.Forms.ComboBox
        Me.cmb_receptionist_month = New System.Windows.Forms.ComboBox
        Me.cmb_receptionist_year = New System.Windows.Forms.ComboBox
        Me.lbl_RECEPTIONIST_DATE = New System.Windows.Forms.Label
        Me.txt_name = New System.Windows.Forms.TextBox
        Me.lbl_name = New System.Windows.Forms.Label
        Me.lbl_name_Kana = New System.Windows.Forms.Label
        Me.btn_customer_zip_search = New System.Windows.Forms.Button
        Me.Label18 = New System.Windows.Forms.Label
        Me.lbl_zip = New System.Windows.Forms.Label
        Me.lbl_address1 = New System.Windows.Forms.Label
        Me.txt_address1 = New System.Windows.Forms.TextBox
        Me.lbl_KJT = New System.Windows.Forms.Label
        Me.lbl_BUI = New System.Windows.Forms.Label
        Me.cmb_BUI = New System.Windows.Forms.ComboBox
        Me.Label10 = New System.Windows.Forms.Label
        Me.Label11 = New System.Windows.Forms.Label
        Me.Label12 = New System.Windows.Forms.Label
        Me.Label13 = New System.Windows.Forms.Label
        Me.cmb_delivery_day = New System.Windows.Forms.ComboBox
        Me.cmb_delivery_month = New System.Windows.Forms.ComboBox
        Me.cmb_delivery_year = New System.Windows.Forms.ComboBox
        Me.lbl_delivery = New System.Windows.Forms.Label
        Me.txt_address2 = New System.Windows.Forms.TextBox
        Me.lbl_address2 = New System.Windows.Forms.Label
        Me.txt_cost = New SybeRio.LimitTextBox
        Me.txt_zip_bottom = New SybeRio.LimitTextBox
        Me.txt_zip_top = New SybeRio.LimitTextBox
        Me.txt_name_Kana = New SybeRio.LimitTextBox
        Me.txt_order_money = New SybeRio.LimitTextBox
        Me.txt_phone_middle = New SybeRio.LimitTextBox
        Me.txt_phone_top = New SybeRio.LimitTextBox
        Me.txt_phone_bottom = New SybeRio.LimitTextBox
        Me.cmb_receptionist_name = New System.Windows.Forms.ComboBox
        Me.SuspendLayout()
        '
        'Label20
        '
        Me.Label20.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label20.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label20.Location = New System.Drawing.Point(241, 207)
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
        Me.Label19.Location = New System.Drawing.Point(177, 207)
        Me.Label19.Name = "Label19"
        Me.Label19.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label19.Size = New System.Drawing.Size(16, 23)
        Me.Label19.TabIndex = 188
        Me.Label19.Text = "-"
        Me.Label19.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'cmb_KJT
        '
        Me.cmb_KJT.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmb_KJT.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cmb_KJT.Location = New System.Drawing.Point(129, 279)
        Me.cmb_KJT.Name = "cmb_KJT"
        Me.cmb_KJT.Size = New System.Drawing.Size(336, 24)
        Me.cmb_KJT.TabIndex = 27
        '
        'cmb_JNK
        '
        Me.cmb_JNK.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmb_JNK.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cmb_JNK.Location = New System.Drawing.Point(129, 255)
        Me.cmb_JNK.Name = "cmb_JNK"
        Me.cmb_JNK.Size = New System.Drawing.Size(336, 24)
        Me.cmb_JNK.TabIndex = 25
        '
        'btn_regist
        '
        Me.btn_regist.BackColor = System.Drawing.Color.Gainsboro
        Me.btn_regist.Location = New System.Drawing.Point(61, 441)
        Me.btn_regist.Name = "btn_regist"
        Me.btn_regist.Size = New System.Drawing.Size(132, 42)
        Me.btn_regist.TabIndex = 40
        Me.btn_regist.Text = "登録"
        Me.btn_regist.UseVisualStyleBackColor = False
        '
        'lbl_phone
        '
        Me.lbl_phone.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_phone.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lbl_phone.ForeColor = System.Drawing.Color.Blue
        Me.lbl_phone.Location = New System.Drawing.Point(27, 206)
        Me.lbl_phone.Name = "lbl_phone"
        Me.lbl_phone.Size = New System.Drawing.Size(102, 25)
        Me.lbl_phone.TabIndex = 18
        Me.lbl_phone.Text = "電話番号1"
        Me.lbl_phone.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_receptionist_name
        '
        Me.lbl_receptionist_name.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_receptionist_name.Location = New System.Drawing.Point(27, 398)
        Me.lbl_receptionist_name.Name = "lbl_receptionist_name"
        Me.lbl_receptionist_name.Size = New System.Drawing.Size(102, 24)
        Me.lbl_receptionist_name.TabIndex = 38
        Me.lbl_receptionist_name.Text = "担当者"
        Me.lbl_receptionist_name.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_cost
        '
        Me.lbl_cost.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_cost.Location = New System.Drawing.Point(27, 350)
        Me.lbl_cost.Name = "lbl_cost"
        Me.lbl_cost.Size = New System.Drawing.Size(102, 25)
        Me.lbl_cost.TabIndex = 32
        Me.lbl_cost.Text = "原価金額"
        Me.lbl_cost.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_JNK
        '
        Me.lbl_JNK.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_JNK.Location = New System.Drawing.Point(27, 254)
        Me.lbl_JNK.Name = "lbl_JNK"
        Me.lbl_JNK.Size = New System.Drawing.Size(102, 25)
        Me.lbl_JNK.TabIndex = 24
        Me.lbl_JNK.Text = "引き合い区分"
        Me.lbl_JNK.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_construction_name
        '
        Me.lbl_construction_name.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_construction_name.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lbl_construction_name.ForeColor = System.Drawing.Color.Blue
        Me.lbl_construction_name.Location = New System.Drawing.Point(27, 230)
        Me.lbl_construction_name.Name = "lbl_construction_name"
        Me.lbl_construction_name.Size = New System.Drawing.Size(102, 25)
        Me.lbl_construction_name.TabIndex = 22
        Me.lbl_construction_name.Text = "工事名"
        Me.lbl_construction_name.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'btn_cancel
        '
        Me.btn_cancel.BackColor = System.Drawing.Color.Gainsboro
        Me.btn_cancel.Location = New System.Drawing.Point(283, 441)
        Me.btn_cancel.Name = "btn_cancel"
        Me.btn_cancel.Size = New System.Drawing.Size(132, 42)
        Me.btn_cancel.TabIndex = 41
        Me.btn_cancel.Text = "キャンセル"
        Me.btn_cancel.UseVisualStyleBackColor = False
        '
        'txt_construction_name
        '
        Me.txt_construction_name.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt_construction_name.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txt_construction_name.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.txt_construction_name.Location = New System.Drawing.Point(129, 231)
        Me.txt_construction_name.MaxLength = 50
        Me.txt_construction_name.Name = "txt_construction_name"
        Me.txt_construction_name.Size = New System.Drawing.Size(336, 23)
        Me.txt_construction_name.TabIndex = 23
        '
        'lbl_order_money
        '
        Me.lbl_order_money.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_order_money.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lbl_order_money.ForeColor = System.Drawing.Color.Blue
        Me.lbl_order_money.Location = New System.Drawing.Point(27, 326)
        Me.lbl_order_money.Name = "lbl_order_money"
        Me.lbl_order_money.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbl_order_money.Size = New System.Drawing.Size(102, 25)
        Me.lbl_order_money.TabIndex = 30
        Me.lbl_order_money.Text = "売上金額"
        Me.lbl_order_money.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(380, 327)
        Me.Label1.Name = "Label1"
        Me.Label1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label1.Size = New System.Drawing.Size(22, 23)
        Me.Label1.TabIndex = 285
        Me.Label1.Text = "円"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label4
        '
        Me.Label4.BackColor = System.Drawing.Color.FromArgb(CType(CType(239, Byte), Integer), CType(CType(148, Byte), Integer), CType(CType(229, Byte), Integer))
        Me.Label4.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 18.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label4.ForeColor = System.Drawing.Color.White
        Me.Label4.Location = New System.Drawing.Point(12, 9)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(473, 34)
        Me.Label4.TabIndex = 0
        Me.Label4.Text = "分析用データ詳細"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label3
        '
        Me.Label3.Location = New System.Drawing.Point(323, 64)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(22, 23)
        Me.Label3.TabIndex = 7
        Me.Label3.Text = "日"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label5
        '
        Me.Label5.Location = New System.Drawing.Point(261, 64)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(22, 23)
        Me.Label5.TabIndex = 5
        Me.Label5.Text = "月"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label6
        '
        Me.Label6.Location = New System.Drawing.Point(193, 64)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(22, 23)
        Me.Label6.TabIndex = 3
        Me.Label6.Text = "年"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'cmb_receptionist_day
        '
        Me.cmb_receptionist_day.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmb_receptionist_day.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cmb_receptionist_day.Items.AddRange(New Object() {"01", "02", "03", "04", "05", "06", "07", "08", "09", "10", "11", "12", "13", "14", "15", "16", "17", "18", "19", "20", "21", "22", "23", "24", "25", "26", "27", "28", "29", "30", "31"})
        Me.cmb_receptionist_day.Location = New System.Drawing.Point(283, 63)
        Me.cmb_receptionist_day.Name = "cmb_receptionist_day"
        Me.cmb_receptionist_day.Size = New System.Drawing.Size(39, 24)
        Me.cmb_receptionist_day.TabIndex = 6
        '
        'cmb_receptionist_month
        '
        Me.cmb_receptionist_month.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmb_receptionist_month.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cmb_receptionist_month.Items.AddRange(New Object() {"01", "02", "03", "04", "05", "06", "07", "08", "09", "10", "11", "12"})
        Me.cmb_receptionist_month.Location = New System.Drawing.Point(215, 63)
        Me.cmb_receptionist_month.Name = "cmb_receptionist_month"
        Me.cmb_receptionist_month.Size = New System.Drawing.Size(45, 24)
        Me.cmb_receptionist_month.TabIndex = 4
        '
        'cmb_receptionist_year
        '
        Me.cmb_receptionist_year.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmb_receptionist_year.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cmb_receptionist_year.Items.AddRange(New Object() {"1900", "1901", "1902", "1903", "1904", "1905", "1906", "1907", "1908", "1909", "1910", "1911", "1912", "1913", "1914", "1915", "1916", "1917", "1918", "1919", "1920", "1921", "1922", "1923", "1924", "1925", "1926", "1927", "1928", "1929", "1930", "1931", "1932", "1933", "1934", "1935", "1936", "1937", "1938", "1939", "1940", "1941", "1942", "1943", "1944", "1945", "1946", "1947", "1948", "1949", "1950", "1951", "1952", "1953", "1954", "1955", "1956", "1957", "1958", "1959", "1960", "1961", "1962", "1963", "1964", "1965", "1966", "1967", "1968", "1969", "1970", "1971", "1972", "1973", "1974", "1975", "1976", "1977", "1978", "1979", "1980", "1981", "1982", "1983", "1984", "1985", "1986", "1987", "1988", "1989", "1990", "1991", "1992", "1993", "1994", "1995", "1996", "1997", "1998", "1999", "2000", "2001", "2002", "2003", "2004", "2005", "2006", "2007"})
        Me.cmb_receptionist_year.Location = New System.Drawing.Point(129, 63)
        Me.cmb_receptionist_year.Name = "cmb_receptionist_year"
        Me.cmb_receptionist_year.Size = New System.Drawing.Size(63, 24)
        Me.cmb_receptionist_year.TabIndex = 2
        '
        'lbl_RECEPTIONIST_DATE
        '
        Me.lbl_RECEPTIONIST_DATE.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_RECEPTIONIST_DATE.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lbl_RECEPTIONIST_DATE.ForeColor = System.Drawing.Color.Blue
        Me.lbl_RECEPTIONIST_DATE.Location = New System.Drawing.Point(27, 63)
        Me.lbl_RECEPTIONIST_DATE.Name = "lbl_RECEPTIONIST_DATE"
        Me.lbl_RECEPTIONIST_DATE.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbl_RECEPTIONIST_DATE.Size = New System.Drawing.Size(102, 25)
        Me.lbl_RECEPTIONIST_DATE.TabIndex = 1
        Me.lbl_RECEPTIONIST_DATE.Text = "受付日"
        Me.lbl_RECEPTIONIST_DATE.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txt_name
        '
        Me.txt_name.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt_name.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txt_name.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.txt_name.Location = New System.Drawing.Point(129, 87)
        Me.txt_name.MaxLength = 40
        Me.txt_name.Name = "txt_name"
        Me.txt_name.Size = New System.Drawing.Size(340, 23)
        Me.txt_name.TabIndex = 9
        '
        'lbl_name
        '
        Me.lbl_name.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_name.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lbl_name.ForeColor = System.Drawing.Color.Blue
        Me.lbl_name.Location = New System.Drawing.Point(27, 86)
        Me.lbl_name.Name = "lbl_name"
        Me.lbl_name.Size = New System.Drawing.Size(102, 25)
        Me.lbl_name.TabIndex = 8
        Me.lbl_name.Text = "氏名"
        Me.lbl_name.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_name_Kana
        '
        Me.lbl_name_Kana.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_name_Kana.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lbl_name_Kana.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lbl_name_Kana.Location = New System.Drawing.Point(27, 110)
        Me.lbl_name_Kana.Name = "lbl_name_Kana"
        Me.lbl_name_Kana.Size = New System.Drawing.Size(102, 25)
        Me.lbl_name_Kana.TabIndex = 10
        Me.lbl_name_Kana.Text = "カナ"
        Me.lbl_name_Kana.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'btn_customer_zip_search
        '
        Me.btn_customer_zip_search.BackColor = System.Drawing.Color.Gainsboro
        Me.btn_customer_zip_search.Location = New System.Drawing.Point(257, 135)
        Me.btn_customer_zip_search.Name = "btn_customer_zip_search"
        Me.btn_customer_zip_search.Size = New System.Drawing.Size(111, 23)
        Me.btn_customer_zip_search.TabIndex = 15
        Me.btn_customer_zip_search.TabStop = False
        Me.btn_customer_zip_search.Text = "郵便番号から入力"
        Me.btn_customer_zip_search.UseVisualStyleBackColor = False
        Me.btn_customer_zip_search.Visible = False
        '
        'Label18
        '
        Me.Label18.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label18.Location = New System.Drawing.Point(177, 135)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(16, 23)
        Me.Label18.TabIndex = 310
        Me.Label18.Text = "-"
        Me.Label18.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_zip
        '
        Me.lbl_zip.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_zip.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lbl_zip.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lbl_zip.Location = New System.Drawing.Point(27, 134)
        Me.lbl_zip.Name = "lbl_zip"
        Me.lbl_zip.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbl_zip.Size = New System.Drawing.Size(102, 25)
        Me.lbl_zip.TabIndex = 12
        Me.lbl_zip.Text = "郵便番号"
        Me.lbl_zip.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_address1
        '
        Me.lbl_address1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_address1.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lbl_address1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lbl_address1.Location = New System.Drawing.Point(27, 158)
        Me.lbl_address1.Name = "lbl_address1"
        Me.lbl_address1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbl_address1.Size = New System.Drawing.Size(102, 25)
        Me.lbl_address1.TabIndex = 16
        Me.lbl_address1.Text = "住所"
        Me.lbl_address1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txt_address1
        '
        Me.txt_address1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt_address1.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txt_address1.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.txt_address1.Location = New System.Drawing.Point(129, 159)
        Me.txt_address1.MaxLength = 300
        Me.txt_address1.Name = "txt_address1"
        Me.txt_address1.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txt_address1.Size = New System.Drawing.Size(340, 23)
        Me.txt_address1.TabIndex = 17
        '
        'lbl_KJT
        '
        Me.lbl_KJT.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_KJT.Location = New System.Drawing.Point(27, 278)
        Me.lbl_KJT.Name = "lbl_KJT"
        Me.lbl_KJT.Size = New System.Drawing.Size(102, 25)
        Me.lbl_KJT.TabIndex = 26
        Me.lbl_KJT.Text = "工事形態"
        Me.lbl_KJT.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_BUI
        '
        Me.lbl_BUI.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_BUI.Location = New System.Drawing.Point(27, 302)
        Me.lbl_BUI.Name = "lbl_BUI"
        Me.lbl_BUI.Size = New System.Drawing.Size(102, 25)
        Me.lbl_BUI.TabIndex = 28
        Me.lbl_BUI.Text = "部位"
        Me.lbl_BUI.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'cmb_BUI
        '
        Me.cmb_BUI.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmb_BUI.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cmb_BUI.Location = New System.Drawing.Point(129, 303)
        Me.cmb_BUI.Name = "cmb_BUI"
        Me.cmb_BUI.Size = New System.Drawing.Size(336, 24)
        Me.cmb_BUI.TabIndex = 29
        '
        'Label10
        '
        Me.Label10.Location = New System.Drawing.Point(380, 351)
        Me.Label10.Name = "Label10"
        Me.Label10.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label10.Size = New System.Drawing.Size(22, 23)
        Me.Label10.TabIndex = 317
        Me.Label10.Text = "円"
        Me.Label10.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label11
        '
        Me.Label11.Location = New System.Drawing.Point(323, 375)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(22, 23)
        Me.Label11.TabIndex = 324
        Me.Label11.Text = "日"
        Me.Label11.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label12
        '
        Me.Label12.Location = New System.Drawing.Point(261, 375)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(22, 23)
        Me.Label12.TabIndex = 323
        Me.Label12.Text = "月"
        Me.Label12.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label13
        '
        Me.Label13.Location = New System.Drawing.Point(193, 375)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(22, 23)
        Me.Label13.TabIndex = 322
        Me.Label13.Text = "年"
        Me.Label13.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'cmb_delivery_day
        '
        Me.cmb_delivery_day.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmb_delivery_day.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cmb_delivery_day.Items.AddRange(New Object() {"01", "02", "03", "04", "05", "06", "07", "08", "09", "10", "11", "12", "13", "14", "15", "16", "17", "18", "19", "20", "21", "22", "23", "24", "25", "26", "27", "28", "29", "30", "31"})
        Me.cmb_delivery_day.Location = New System.Drawing.Point(283, 375)
        Me.cmb_delivery_day.Name = "cmb_delivery_day"
        Me.cmb_delivery_day.Size = New System.Drawing.Size(39, 24)
        Me.cmb_delivery_day.TabIndex = 37
        '
        'cmb_delivery_month
        '
        Me.cmb_delivery_month.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmb_delivery_month.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cmb_delivery_month.Items.AddRange(New Object() {"01", "02", "03", "04", "05", "06", "07", "08", "09", "10", "11", "12"})
        Me.cmb_delivery_month.Location = New System.Drawing.Point(215, 375)
        Me.cmb_delivery_month.Name = "cmb_delivery_month"
        Me.cmb_delivery_month.Size = New System.Drawing.Size(45, 24)
        Me.cmb_delivery_month.TabIndex = 36
        '
        'cmb_delivery_year
        '
        Me.cmb_delivery_year.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmb_delivery_year.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cmb_delivery_year.Items.AddRange(New Object() {"1900", "1901", "1902", "1903", "1904", "1905", "1906", "1907", "1908", "1909", "1910", "1911", "1912", "1913", "1914", "1915", "1916", "1917", "1918", "1919", "1920", "1921", "1922", "1923", "1924", "1925", "1926", "1927", "1928", "1929", "1930", "1931", "1932", "1933", "1934", "1935", "1936", "1937", "1938", "1939", "1940", "1941", "1942", "1943", "1944", "1945", "1946", "1947", "1948", "1949", "1950", "1951", "1952", "1953", "1954", "1955", "1956", "1957", "1958", "1959", "1960", "1961", "1962", "1963", "1964", "1965", "1966", "1967", "1968", "1969", "1970", "1971", "1972", "1973", "1974", "1975", "1976", "1977", "1978", "1979", "1980", "1981", "1982", "1983", "1984", "1985", "1986", "1987", "1988", "1989", "1990", "1991", "1992", "1993", "1994", "1995", "1996", "1997", "1998", "1999", "2000", "2001", "2002", "2003", "2004", "2005", "2006", "2007"})
        Me.cmb_delivery_year.Location = New System.Drawing.Point(129, 375)
        Me.cmb_delivery_year.Name = "cmb_delivery_year"
        Me.cmb_delivery_year.Size = New System.Drawing.Size(63, 24)
        Me.cmb_delivery_year.TabIndex = 35
        '
        'lbl_delivery
        '
        Me.lbl_delivery.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_delivery.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lbl_delivery.ForeColor = System.Drawing.Color.Blue
        Me.lbl_delivery.Location = New System.Drawing.Point(27, 374)
        Me.lbl_delivery.Name = "lbl_delivery"
        Me.lbl_delivery.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbl_delivery.Size = New System.Drawing.Size(102, 25)
        Me.lbl_delivery.TabIndex = 34
        Me.lbl_delivery.Text = "引き渡し日"
        Me.lbl_delivery.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txt_address2
        '
        Me.txt_address2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt_address2.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txt_address2.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.txt_address2.Location = New System.Drawing.Point(129, 183)
        Me.txt_address2.MaxLength = 150
        Me.txt_address2.Name = "txt_address2"
        Me.txt_address2.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txt_address2.Size = New System.Drawing.Size(340, 23)
        Me.txt_address2.TabIndex = 18
        '
        'lbl_address2
        '
        Me.lbl_address2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_address2.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lbl_address2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lbl_address2.Location = New System.Drawing.Point(27, 182)
        Me.lbl_address2.Name = "lbl_address2"
        Me.lbl_address2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbl_address2.Size = New System.Drawing.Size(102, 25)
        Me.lbl_address2.TabIndex = 325
        Me.lbl_address2.Text = "(マンション名など)"
        Me.lbl_address2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txt_cost
        '
        Me.txt_cost.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt_cost.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txt_cost.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txt_cost.LmitType = SybeRio.LimitTextBox.num_LmitType.DECIMAL_NUM
        Me.txt_cost.Location = New System.Drawing.Point(129, 351)
        Me.txt_cost.MaxLength = 8
        Me.txt_cost.Name = "txt_cost"
        Me.txt_cost.Size = New System.Drawing.Size(251, 23)
        Me.txt_cost.TabIndex = 33
        Me.txt_cost.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txt_zip_bottom
        '
        Me.txt_zip_bottom.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt_zip_bottom.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txt_zip_bottom.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txt_zip_bottom.LmitType = SybeRio.LimitTextBox.num_LmitType.NUMERIC
        Me.txt_zip_bottom.Location = New System.Drawing.Point(193, 135)
        Me.txt_zip_bottom.MaxLength = 4
        Me.txt_zip_bottom.Name = "txt_zip_bottom"
        Me.txt_zip_bottom.Size = New System.Drawing.Size(64, 23)
        Me.txt_zip_bottom.TabIndex = 14
        Me.txt_zip_bottom.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txt_zip_top
        '
        Me.txt_zip_top.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt_zip_top.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txt_zip_top.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txt_zip_top.LmitType = SybeRio.LimitTextBox.num_LmitType.NUMERIC
        Me.txt_zip_top.Location = New System.Drawing.Point(129, 135)
        Me.txt_zip_top.MaxLength = 3
        Me.txt_zip_top.Name = "txt_zip_top"
        Me.txt_zip_top.Size = New System.Drawing.Size(48, 23)
        Me.txt_zip_top.TabIndex = 13
        Me.txt_zip_top.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txt_name_Kana
        '
        Me.txt_name_Kana.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt_name_Kana.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txt_name_Kana.ImeMode = System.Windows.Forms.ImeMode.Katakana
        Me.txt_name_Kana.LmitType = SybeRio.LimitTextBox.num_LmitType.ZENKAKU_KANA
        Me.txt_name_Kana.Location = New System.Drawing.Point(129, 111)
        Me.txt_name_Kana.MaxLength = 40
        Me.txt_name_Kana.Name = "txt_name_Kana"
        Me.txt_name_Kana.Size = New System.Drawing.Size(340, 23)
        Me.txt_name_Kana.TabIndex = 11
        '
        'txt_order_money
        '
        Me.txt_order_money.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt_order_money.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txt_order_money.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txt_order_money.LmitType = SybeRio.LimitTextBox.num_LmitType.DECIMAL_NUM
        Me.txt_order_money.Location = New System.Drawing.Point(129, 327)
        Me.txt_order_money.MaxLength = 8
        Me.txt_order_money.Name = "txt_order_money"
        Me.txt_order_money.Size = New System.Drawing.Size(251, 23)
        Me.txt_order_money.TabIndex = 31
        Me.txt_order_money.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txt_phone_middle
        '
        Me.txt_phone_middle.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt_phone_middle.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txt_phone_middle.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txt_phone_middle.LmitType = SybeRio.LimitTextBox.num_LmitType.NUMERIC
        Me.txt_phone_middle.Location = New System.Drawing.Point(193, 207)
        Me.txt_phone_middle.MaxLength = 4
        Me.txt_phone_middle.Name = "txt_phone_middle"
        Me.txt_phone_middle.Size = New System.Drawing.Size(48, 23)
        Me.txt_phone_middle.TabIndex = 20
        Me.txt_phone_middle.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txt_phone_top
        '
        Me.txt_phone_top.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt_phone_top.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txt_phone_top.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txt_phone_top.LmitType = SybeRio.LimitTextBox.num_LmitType.NUMERIC
        Me.txt_phone_top.Location = New System.Drawing.Point(129, 207)
        Me.txt_phone_top.MaxLength = 5
        Me.txt_phone_top.Name = "txt_phone_top"
        Me.txt_phone_top.Size = New System.Drawing.Size(48, 23)
        Me.txt_phone_top.TabIndex = 19
        Me.txt_phone_top.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txt_phone_bottom
        '
        Me.txt_phone_bottom.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt_phone_bottom.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txt_phone_bottom.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txt_phone_bottom.LmitType = SybeRio.LimitTextBox.num_LmitType.NUMERIC
        Me.txt_phone_bottom.Location = New System.Drawing.Point(257, 207)
        Me.txt_phone_bottom.MaxLength = 4
        Me.txt_phone_bottom.Name = "txt_phone_bottom"
        Me.txt_phone_bottom.Size = New System.Drawing.Size(48, 23)
        Me.txt_phone_bottom.TabIndex = 21
        Me.txt_phone_bottom.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'cmb_receptionist_name
        '
        Me.cmb_receptionist_name.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmb_receptionist_name.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cmb_receptionist_name.Location = New System.Drawing.Point(129, 399)
        Me.cmb_receptionist_name.Name = "cmb_receptionist_name"
        Me.cmb_receptionist_name.Size = New System.Drawing.Size(336, 24)
        Me.cmb_receptionist_name.TabIndex = 38
        '
        'frm_Analysis_provisional_input
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Inherit
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(496, 506)
        Me.Controls.Add(Me.cmb_receptionist_name)
        Me.Controls.Add(Me.lbl_address2)
        Me.Controls.Add(Me.txt_address2)
        Me.Controls.Add(Me.Label11)
        Me.Controls.Add(Me.Label12)
        Me.Controls.Add(Me.Label13)
        Me.Controls.Add(Me.cmb_delivery_day)
        Me.Controls.Add(Me.cmb_delivery_month)
        Me.Controls.Add(Me.cmb_delivery_year)
        Me.Controls.Add(Me.lbl_delivery)
        Me.Controls.Add(Me.Label10)
        Me.Controls.Add(Me.txt_cost)
        Me.Controls.Add(Me.cmb_BUI)
        Me.Controls.Add(Me.lbl_BUI)
        Me.Controls.Add(Me.lbl_KJT)
        Me.Controls.Add(Me.txt_address1)
        Me.Controls.Add(Me.lbl_address1)
        Me.Controls.Add(Me.txt_zip_bottom)
        Me.Controls.Add(Me.txt_zip_top)
        Me.Controls.Add(Me.btn_customer_zip_search)
        Me.Controls.Add(Me.Label18)
        Me.Controls.Add(Me.lbl_zip)
        Me.Controls.Add(Me.lbl_name_Kana)
        Me.Controls.Add(Me.txt_name_Kana)
        Me.Controls.Add(Me.lbl_name)
        Me.Controls.Add(Me.txt_name)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.cmb_receptionist_day)
        Me.Controls.Add(Me.cmb_receptionist_month)
        Me.Controls.Add(Me.cmb_receptionist_year)
        Me.Controls.Add(Me.lbl_RECEPTIONIST_DATE)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.txt_order_money)
        Me.Controls.Add(Me.lbl_order_money)
        Me.Controls.Add(Me.txt_construction_name)
        Me.Controls.Add(Me.Label20)
        Me.Controls.Add(Me.Label19)
        Me.Controls.Add(Me.txt_phone_middle)
        Me.Controls.Add(Me.txt_phone_top)
        Me.Controls.Add(Me.cmb_KJT)
        Me.Controls.Add(Me.cmb_JNK)
        Me.Controls.Add(Me.btn_regist)
        Me.Controls.Add(Me.lbl_phone)
        Me.Controls.Add(Me.lbl_receptionist_name)
        Me.Controls.Add(Me.lbl_cost)
        Me.Controls.Add(Me.lbl_JNK)
        Me.Controls.Add(Me.lbl_construction_name)
        Me.Controls.Add(Me.btn_cancel)
        Me.Controls.Add(Me.txt_phone_bottom)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frm_Analysis_provisional_input"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "分析用データ詳細"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents txt_phone_middle As SybeRio.LimitTextBox
    Friend WithEvents txt_phone_top As SybeRio.LimitTextBox
    Friend WithEvents cmb_KJT As System.Windows.Forms.ComboBox
    Friend WithEvents cmb_JNK As System.Windows.Forms.ComboBox
    Friend WithEvents btn_regist As System.Windows.Forms.Button
    Friend WithEvents lbl_phone As System.Windows.Forms.Label
    Friend WithEvents lbl_receptionist_name As System.Windows.Forms.Label
    Friend WithEvents lbl_cost As System.Windows.Forms.Label
    Friend WithEvents lbl_JNK As System.Windows.Forms.Label
    Friend WithEvents lbl_construction_name As System.Windows.Forms.Label
    Friend WithEvents btn_cancel As System.Windows.Forms.Button
    Friend WithEvents txt_phone_bottom As SybeRio.LimitTextBox
    Friend WithEvents txt_construction_name As System.Windows.Forms.TextBox
    Friend WithEvents txt_order_money As SybeRio.LimitTextBox
    Friend WithEvents lbl_order_money As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents cmb_receptionist_day As System.Windows.Forms.ComboBox
    Friend WithEvents cmb_receptionist_month As System.Windows.Forms.ComboBox
    Friend WithEvents cmb_receptionist_year As System.Windows.Forms.ComboBox
    Friend WithEvents lbl_RECEPTIONIST_DATE As System.Windows.Forms.Label
    Friend WithEvents txt_name As System.Windows.Forms.TextBox
    Friend WithEvents lbl_name As System.Windows.Forms.Label
    Friend WithEvents txt_name_Kana As SybeRio.LimitTextBox
    Friend WithEvents lbl_name_Kana As System.Windows.Forms.Label
    Friend WithEvents txt_zip_bottom As SybeRio.LimitTextBox
    Friend WithEvents txt_zip_top As SybeRio.LimitTextBox
    Friend WithEvents btn_customer_zip_search As System.Windows.Forms.Button
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents lbl_zip As System.Windows.Forms.Label
    Friend WithEvents lbl_address1 As System.Windows.Forms.Label
    Friend WithEvents txt_address1 As System.Windows.Forms.TextBox
    Friend WithEvents lbl_KJT As System.Windows.Forms.Label
    Friend WithEvents lbl_BUI As System.Windows.Forms.Label
    Friend WithEvents cmb_BUI As System.Windows.Forms.ComboBox
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents txt_cost As SybeRio.LimitTextBox
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents cmb_delivery_day As System.Windows.Forms.ComboBox
    Friend WithEvents cmb_delivery_month As System.Windows.Forms.ComboBox
    Friend WithEvents cmb_delivery_year As System.Windows.Forms.ComboBox
    Friend WithEvents lbl_delivery As System.Windows.Forms.Label
    Friend WithEvents txt_address2 As System.Windows.Forms.TextBox
    Friend WithEvents lbl_address2 As System.Windows.Forms.Label
    Friend WithEvents cmb_receptionist_name As System.Windows.Forms.ComboBox
End Class
