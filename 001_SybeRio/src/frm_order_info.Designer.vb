<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frm_order_info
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
        Me.btn_regist = New System.Windows.Forms.Button
        Me.txt_memo = New System.Windows.Forms.TextBox
        Me.Label4 = New System.Windows.Forms.Label
        Me.Label5 = New System.Windows.Forms.Label
        Me.Label6 = New System.Windows.Forms.Label
        Me.cmb_completion_day = New System.Windows.Forms.ComboBox
        Me.cmb_completion_month = New System.Windows.Forms.ComboBox
        Me.cmb_completion_year = New System.Windows.Forms.ComboBox
        Me.Label17 = New System.Windows.Forms.Label
        Me.Label16 = New System.Windows.Forms.Label
        Me.Label15 = New System.Windows.Forms.Label
        Me.Label14 = New System.Windows.Forms.Label
        Me.Label13 = New System.Windows.Forms.Label
        Me.Label12 = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.Label10 = New System.Windows.Forms.Label
        Me.Label11 = New System.Windows.Forms.Label
        Me.cmb_order_day = New System.Windows.Forms.ComboBox
        Me.cmb_order_month = New System.Windows.Forms.ComboBox
        Me.cmb_order_year = New System.Windows.Forms.ComboBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.lbl_birthday = New System.Windows.Forms.Label
        Me.Label45 = New System.Windows.Forms.Label
        Me.Label46 = New System.Windows.Forms.Label
        Me.Label47 = New System.Windows.Forms.Label
        Me.cmb_construction_day = New System.Windows.Forms.ComboBox
        Me.cmb_construction_month = New System.Windows.Forms.ComboBox
        Me.cmb_construction_year = New System.Windows.Forms.ComboBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label7 = New System.Windows.Forms.Label
        Me.Label9 = New System.Windows.Forms.Label
        Me.Label18 = New System.Windows.Forms.Label
        Me.cmb_receipt_day_1 = New System.Windows.Forms.ComboBox
        Me.cmb_receipt_month_1 = New System.Windows.Forms.ComboBox
        Me.cmb_receipt_year_1 = New System.Windows.Forms.ComboBox
        Me.Label8 = New System.Windows.Forms.Label
        Me.Label19 = New System.Windows.Forms.Label
        Me.Label20 = New System.Windows.Forms.Label
        Me.cmb_receipt_day_2 = New System.Windows.Forms.ComboBox
        Me.cmb_receipt_month_2 = New System.Windows.Forms.ComboBox
        Me.cmb_receipt_year_2 = New System.Windows.Forms.ComboBox
        Me.Label21 = New System.Windows.Forms.Label
        Me.Label22 = New System.Windows.Forms.Label
        Me.Label23 = New System.Windows.Forms.Label
        Me.Label24 = New System.Windows.Forms.Label
        Me.cmb_receipt_day_3 = New System.Windows.Forms.ComboBox
        Me.cmb_receipt_month_3 = New System.Windows.Forms.ComboBox
        Me.cmb_receipt_year_3 = New System.Windows.Forms.ComboBox
        Me.Label25 = New System.Windows.Forms.Label
        Me.Label26 = New System.Windows.Forms.Label
        Me.Label27 = New System.Windows.Forms.Label
        Me.Label28 = New System.Windows.Forms.Label
        Me.cmb_receipt_day_4 = New System.Windows.Forms.ComboBox
        Me.cmb_receipt_month_4 = New System.Windows.Forms.ComboBox
        Me.cmb_receipt_year_4 = New System.Windows.Forms.ComboBox
        Me.Label29 = New System.Windows.Forms.Label
        Me.Label30 = New System.Windows.Forms.Label
        Me.Label31 = New System.Windows.Forms.Label
        Me.Label32 = New System.Windows.Forms.Label
        Me.cmb_receipt_day_5 = New System.Windows.Forms.ComboBox
        Me.cmb_receipt_month_5 = New System.Windows.Forms.ComboBox
        Me.cmb_receipt_year_5 = New System.Windows.Forms.ComboBox
        Me.Label33 = New System.Windows.Forms.Label
        Me.Label34 = New System.Windows.Forms.Label
        Me.Label35 = New System.Windows.Forms.Label
        Me.Label36 = New System.Windows.Forms.Label
        Me.Label37 = New System.Windows.Forms.Label
        Me.Label38 = New System.Windows.Forms.Label
        Me.txt_receipt_money_5 = New SybeRio.LimitTextBox
        Me.txt_receipt_money_4 = New SybeRio.LimitTextBox
        Me.txt_receipt_money_3 = New SybeRio.LimitTextBox
        Me.txt_receipt_money_2 = New SybeRio.LimitTextBox
        Me.txt_receipt_money_1 = New SybeRio.LimitTextBox
        Me.txt_gross_margin_rate = New SybeRio.LimitTextBox
        Me.txt_gross_margin_money = New SybeRio.LimitTextBox
        Me.txt_cost = New SybeRio.LimitTextBox
        Me.txt_order_money = New SybeRio.LimitTextBox
        Me.SuspendLayout()
        '
        'btn_cancel
        '
        Me.btn_cancel.BackColor = System.Drawing.Color.Gainsboro
        Me.btn_cancel.Location = New System.Drawing.Point(294, 421)
        Me.btn_cancel.Name = "btn_cancel"
        Me.btn_cancel.Size = New System.Drawing.Size(124, 33)
        Me.btn_cancel.TabIndex = 36
        Me.btn_cancel.Text = "キャンセル"
        Me.btn_cancel.UseVisualStyleBackColor = False
        '
        'btn_regist
        '
        Me.btn_regist.BackColor = System.Drawing.Color.Gainsboro
        Me.btn_regist.Location = New System.Drawing.Point(140, 421)
        Me.btn_regist.Name = "btn_regist"
        Me.btn_regist.Size = New System.Drawing.Size(124, 33)
        Me.btn_regist.TabIndex = 35
        Me.btn_regist.Text = "登録"
        Me.btn_regist.UseVisualStyleBackColor = False
        '
        'txt_memo
        '
        Me.txt_memo.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt_memo.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txt_memo.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.txt_memo.Location = New System.Drawing.Point(120, 295)
        Me.txt_memo.MaxLength = 200
        Me.txt_memo.Multiline = True
        Me.txt_memo.Name = "txt_memo"
        Me.txt_memo.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txt_memo.Size = New System.Drawing.Size(422, 109)
        Me.txt_memo.TabIndex = 34
        '
        'Label4
        '
        Me.Label4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label4.Location = New System.Drawing.Point(314, 66)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(22, 23)
        Me.Label4.TabIndex = 288
        Me.Label4.Text = "日"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label5
        '
        Me.Label5.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label5.Location = New System.Drawing.Point(252, 66)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(22, 23)
        Me.Label5.TabIndex = 287
        Me.Label5.Text = "月"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label6
        '
        Me.Label6.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label6.Location = New System.Drawing.Point(184, 66)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(22, 23)
        Me.Label6.TabIndex = 286
        Me.Label6.Text = "年"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'cmb_completion_day
        '
        Me.cmb_completion_day.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmb_completion_day.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cmb_completion_day.Items.AddRange(New Object() {"", "01", "02", "03", "04", "05", "06", "07", "08", "09", "10", "11", "12", "13", "14", "15", "16", "17", "18", "19", "20", "21", "22", "23", "24", "25", "26", "27", "28", "29", "30", "31"})
        Me.cmb_completion_day.Location = New System.Drawing.Point(274, 66)
        Me.cmb_completion_day.Name = "cmb_completion_day"
        Me.cmb_completion_day.Size = New System.Drawing.Size(39, 24)
        Me.cmb_completion_day.TabIndex = 9
        '
        'cmb_completion_month
        '
        Me.cmb_completion_month.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmb_completion_month.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cmb_completion_month.Items.AddRange(New Object() {"", "01", "02", "03", "04", "05", "06", "07", "08", "09", "10", "11", "12"})
        Me.cmb_completion_month.Location = New System.Drawing.Point(206, 66)
        Me.cmb_completion_month.Name = "cmb_completion_month"
        Me.cmb_completion_month.Size = New System.Drawing.Size(45, 24)
        Me.cmb_completion_month.TabIndex = 8
        '
        'cmb_completion_year
        '
        Me.cmb_completion_year.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmb_completion_year.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cmb_completion_year.Items.AddRange(New Object() {"1900", "1901", "1902", "1903", "1904", "1905", "1906", "1907", "1908", "1909", "1910", "1911", "1912", "1913", "1914", "1915", "1916", "1917", "1918", "1919", "1920", "1921", "1922", "1923", "1924", "1925", "1926", "1927", "1928", "1929", "1930", "1931", "1932", "1933", "1934", "1935", "1936", "1937", "1938", "1939", "1940", "1941", "1942", "1943", "1944", "1945", "1946", "1947", "1948", "1949", "1950", "1951", "1952", "1953", "1954", "1955", "1956", "1957", "1958", "1959", "1960", "1961", "1962", "1963", "1964", "1965", "1966", "1967", "1968", "1969", "1970", "1971", "1972", "1973", "1974", "1975", "1976", "1977", "1978", "1979", "1980", "1981", "1982", "1983", "1984", "1985", "1986", "1987", "1988", "1989", "1990", "1991", "1992", "1993", "1994", "1995", "1996", "1997", "1998", "1999", "2000", "2001", "2002", "2003", "2004", "2005", "2006", "2007"})
        Me.cmb_completion_year.Location = New System.Drawing.Point(120, 66)
        Me.cmb_completion_year.Name = "cmb_completion_year"
        Me.cmb_completion_year.Size = New System.Drawing.Size(63, 24)
        Me.cmb_completion_year.TabIndex = 7
        '
        'Label17
        '
        Me.Label17.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label17.Location = New System.Drawing.Point(22, 204)
        Me.Label17.Name = "Label17"
        Me.Label17.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label17.Size = New System.Drawing.Size(98, 23)
        Me.Label17.TabIndex = 282
        Me.Label17.Text = "最終受注金額"
        Me.Label17.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label16
        '
        Me.Label16.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label16.Location = New System.Drawing.Point(22, 227)
        Me.Label16.Name = "Label16"
        Me.Label16.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label16.Size = New System.Drawing.Size(98, 23)
        Me.Label16.TabIndex = 281
        Me.Label16.Text = "原価"
        Me.Label16.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label15
        '
        Me.Label15.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label15.Location = New System.Drawing.Point(22, 250)
        Me.Label15.Name = "Label15"
        Me.Label15.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label15.Size = New System.Drawing.Size(98, 23)
        Me.Label15.TabIndex = 280
        Me.Label15.Text = "粗利額"
        Me.Label15.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label14
        '
        Me.Label14.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label14.Location = New System.Drawing.Point(22, 273)
        Me.Label14.Name = "Label14"
        Me.Label14.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label14.Size = New System.Drawing.Size(98, 23)
        Me.Label14.TabIndex = 279
        Me.Label14.Text = "粗利率"
        Me.Label14.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label13
        '
        Me.Label13.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label13.Location = New System.Drawing.Point(22, 296)
        Me.Label13.Name = "Label13"
        Me.Label13.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label13.Size = New System.Drawing.Size(98, 108)
        Me.Label13.TabIndex = 278
        Me.Label13.Text = "メモ" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "(200文字)"
        Me.Label13.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label12
        '
        Me.Label12.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label12.Location = New System.Drawing.Point(22, 66)
        Me.Label12.Name = "Label12"
        Me.Label12.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label12.Size = New System.Drawing.Size(98, 23)
        Me.Label12.TabIndex = 277
        Me.Label12.Text = "工事完了予定日"
        Me.Label12.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label1
        '
        Me.Label1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label1.Location = New System.Drawing.Point(314, 20)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(22, 23)
        Me.Label1.TabIndex = 276
        Me.Label1.Text = "日"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label10
        '
        Me.Label10.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label10.Location = New System.Drawing.Point(252, 20)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(22, 23)
        Me.Label10.TabIndex = 275
        Me.Label10.Text = "月"
        Me.Label10.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label11
        '
        Me.Label11.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label11.Location = New System.Drawing.Point(184, 20)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(22, 23)
        Me.Label11.TabIndex = 274
        Me.Label11.Text = "年"
        Me.Label11.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'cmb_order_day
        '
        Me.cmb_order_day.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmb_order_day.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cmb_order_day.Items.AddRange(New Object() {"01", "02", "03", "04", "05", "06", "07", "08", "09", "10", "11", "12", "13", "14", "15", "16", "17", "18", "19", "20", "21", "22", "23", "24", "25", "26", "27", "28", "29", "30", "31"})
        Me.cmb_order_day.Location = New System.Drawing.Point(274, 20)
        Me.cmb_order_day.Name = "cmb_order_day"
        Me.cmb_order_day.Size = New System.Drawing.Size(39, 24)
        Me.cmb_order_day.TabIndex = 3
        '
        'cmb_order_month
        '
        Me.cmb_order_month.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmb_order_month.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cmb_order_month.Items.AddRange(New Object() {"01", "02", "03", "04", "05", "06", "07", "08", "09", "10", "11", "12"})
        Me.cmb_order_month.Location = New System.Drawing.Point(206, 20)
        Me.cmb_order_month.Name = "cmb_order_month"
        Me.cmb_order_month.Size = New System.Drawing.Size(45, 24)
        Me.cmb_order_month.TabIndex = 2
        '
        'cmb_order_year
        '
        Me.cmb_order_year.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmb_order_year.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cmb_order_year.Items.AddRange(New Object() {"1900", "1901", "1902", "1903", "1904", "1905", "1906", "1907", "1908", "1909", "1910", "1911", "1912", "1913", "1914", "1915", "1916", "1917", "1918", "1919", "1920", "1921", "1922", "1923", "1924", "1925", "1926", "1927", "1928", "1929", "1930", "1931", "1932", "1933", "1934", "1935", "1936", "1937", "1938", "1939", "1940", "1941", "1942", "1943", "1944", "1945", "1946", "1947", "1948", "1949", "1950", "1951", "1952", "1953", "1954", "1955", "1956", "1957", "1958", "1959", "1960", "1961", "1962", "1963", "1964", "1965", "1966", "1967", "1968", "1969", "1970", "1971", "1972", "1973", "1974", "1975", "1976", "1977", "1978", "1979", "1980", "1981", "1982", "1983", "1984", "1985", "1986", "1987", "1988", "1989", "1990", "1991", "1992", "1993", "1994", "1995", "1996", "1997", "1998", "1999", "2000", "2001", "2002", "2003", "2004", "2005", "2006", "2007"})
        Me.cmb_order_year.Location = New System.Drawing.Point(120, 20)
        Me.cmb_order_year.Name = "cmb_order_year"
        Me.cmb_order_year.Size = New System.Drawing.Size(63, 24)
        Me.cmb_order_year.TabIndex = 1
        '
        'Label2
        '
        Me.Label2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label2.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.Blue
        Me.Label2.Location = New System.Drawing.Point(22, 20)
        Me.Label2.Name = "Label2"
        Me.Label2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label2.Size = New System.Drawing.Size(98, 23)
        Me.Label2.TabIndex = 270
        Me.Label2.Text = "受注日"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_birthday
        '
        Me.lbl_birthday.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_birthday.Location = New System.Drawing.Point(22, 43)
        Me.lbl_birthday.Name = "lbl_birthday"
        Me.lbl_birthday.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbl_birthday.Size = New System.Drawing.Size(98, 23)
        Me.lbl_birthday.TabIndex = 268
        Me.lbl_birthday.Text = "着工日"
        Me.lbl_birthday.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label45
        '
        Me.Label45.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label45.Location = New System.Drawing.Point(314, 44)
        Me.Label45.Name = "Label45"
        Me.Label45.Size = New System.Drawing.Size(22, 23)
        Me.Label45.TabIndex = 267
        Me.Label45.Text = "日"
        Me.Label45.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label46
        '
        Me.Label46.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label46.Location = New System.Drawing.Point(252, 44)
        Me.Label46.Name = "Label46"
        Me.Label46.Size = New System.Drawing.Size(22, 23)
        Me.Label46.TabIndex = 266
        Me.Label46.Text = "月"
        Me.Label46.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label47
        '
        Me.Label47.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label47.Location = New System.Drawing.Point(184, 44)
        Me.Label47.Name = "Label47"
        Me.Label47.Size = New System.Drawing.Size(22, 23)
        Me.Label47.TabIndex = 265
        Me.Label47.Text = "年"
        Me.Label47.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'cmb_construction_day
        '
        Me.cmb_construction_day.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmb_construction_day.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cmb_construction_day.Items.AddRange(New Object() {"", "01", "02", "03", "04", "05", "06", "07", "08", "09", "10", "11", "12", "13", "14", "15", "16", "17", "18", "19", "20", "21", "22", "23", "24", "25", "26", "27", "28", "29", "30", "31"})
        Me.cmb_construction_day.Location = New System.Drawing.Point(274, 44)
        Me.cmb_construction_day.Name = "cmb_construction_day"
        Me.cmb_construction_day.Size = New System.Drawing.Size(39, 24)
        Me.cmb_construction_day.TabIndex = 6
        '
        'cmb_construction_month
        '
        Me.cmb_construction_month.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmb_construction_month.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cmb_construction_month.Items.AddRange(New Object() {"", "01", "02", "03", "04", "05", "06", "07", "08", "09", "10", "11", "12"})
        Me.cmb_construction_month.Location = New System.Drawing.Point(206, 44)
        Me.cmb_construction_month.Name = "cmb_construction_month"
        Me.cmb_construction_month.Size = New System.Drawing.Size(45, 24)
        Me.cmb_construction_month.TabIndex = 5
        '
        'cmb_construction_year
        '
        Me.cmb_construction_year.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmb_construction_year.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cmb_construction_year.Items.AddRange(New Object() {"1900", "1901", "1902", "1903", "1904", "1905", "1906", "1907", "1908", "1909", "1910", "1911", "1912", "1913", "1914", "1915", "1916", "1917", "1918", "1919", "1920", "1921", "1922", "1923", "1924", "1925", "1926", "1927", "1928", "1929", "1930", "1931", "1932", "1933", "1934", "1935", "1936", "1937", "1938", "1939", "1940", "1941", "1942", "1943", "1944", "1945", "1946", "1947", "1948", "1949", "1950", "1951", "1952", "1953", "1954", "1955", "1956", "1957", "1958", "1959", "1960", "1961", "1962", "1963", "1964", "1965", "1966", "1967", "1968", "1969", "1970", "1971", "1972", "1973", "1974", "1975", "1976", "1977", "1978", "1979", "1980", "1981", "1982", "1983", "1984", "1985", "1986", "1987", "1988", "1989", "1990", "1991", "1992", "1993", "1994", "1995", "1996", "1997", "1998", "1999", "2000", "2001", "2002", "2003", "2004", "2005", "2006", "2007"})
        Me.cmb_construction_year.Location = New System.Drawing.Point(120, 44)
        Me.cmb_construction_year.Name = "cmb_construction_year"
        Me.cmb_construction_year.Size = New System.Drawing.Size(63, 24)
        Me.cmb_construction_year.TabIndex = 4
        '
        'Label3
        '
        Me.Label3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label3.Location = New System.Drawing.Point(22, 89)
        Me.Label3.Name = "Label3"
        Me.Label3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label3.Size = New System.Drawing.Size(98, 23)
        Me.Label3.TabIndex = 297
        Me.Label3.Text = "入金予定日１"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label7
        '
        Me.Label7.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label7.Location = New System.Drawing.Point(314, 89)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(22, 23)
        Me.Label7.TabIndex = 303
        Me.Label7.Text = "日"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label9
        '
        Me.Label9.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label9.Location = New System.Drawing.Point(252, 89)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(22, 23)
        Me.Label9.TabIndex = 302
        Me.Label9.Text = "月"
        Me.Label9.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label18
        '
        Me.Label18.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label18.Location = New System.Drawing.Point(184, 89)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(22, 23)
        Me.Label18.TabIndex = 301
        Me.Label18.Text = "年"
        Me.Label18.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'cmb_receipt_day_1
        '
        Me.cmb_receipt_day_1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmb_receipt_day_1.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cmb_receipt_day_1.Items.AddRange(New Object() {"", "01", "02", "03", "04", "05", "06", "07", "08", "09", "10", "11", "12", "13", "14", "15", "16", "17", "18", "19", "20", "21", "22", "23", "24", "25", "26", "27", "28", "29", "30", "31"})
        Me.cmb_receipt_day_1.Location = New System.Drawing.Point(274, 89)
        Me.cmb_receipt_day_1.Name = "cmb_receipt_day_1"
        Me.cmb_receipt_day_1.Size = New System.Drawing.Size(39, 24)
        Me.cmb_receipt_day_1.TabIndex = 12
        '
        'cmb_receipt_month_1
        '
        Me.cmb_receipt_month_1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmb_receipt_month_1.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cmb_receipt_month_1.Items.AddRange(New Object() {"", "01", "02", "03", "04", "05", "06", "07", "08", "09", "10", "11", "12"})
        Me.cmb_receipt_month_1.Location = New System.Drawing.Point(206, 89)
        Me.cmb_receipt_month_1.Name = "cmb_receipt_month_1"
        Me.cmb_receipt_month_1.Size = New System.Drawing.Size(45, 24)
        Me.cmb_receipt_month_1.TabIndex = 11
        '
        'cmb_receipt_year_1
        '
        Me.cmb_receipt_year_1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmb_receipt_year_1.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cmb_receipt_year_1.Items.AddRange(New Object() {"1900", "1901", "1902", "1903", "1904", "1905", "1906", "1907", "1908", "1909", "1910", "1911", "1912", "1913", "1914", "1915", "1916", "1917", "1918", "1919", "1920", "1921", "1922", "1923", "1924", "1925", "1926", "1927", "1928", "1929", "1930", "1931", "1932", "1933", "1934", "1935", "1936", "1937", "1938", "1939", "1940", "1941", "1942", "1943", "1944", "1945", "1946", "1947", "1948", "1949", "1950", "1951", "1952", "1953", "1954", "1955", "1956", "1957", "1958", "1959", "1960", "1961", "1962", "1963", "1964", "1965", "1966", "1967", "1968", "1969", "1970", "1971", "1972", "1973", "1974", "1975", "1976", "1977", "1978", "1979", "1980", "1981", "1982", "1983", "1984", "1985", "1986", "1987", "1988", "1989", "1990", "1991", "1992", "1993", "1994", "1995", "1996", "1997", "1998", "1999", "2000", "2001", "2002", "2003", "2004", "2005", "2006", "2007"})
        Me.cmb_receipt_year_1.Location = New System.Drawing.Point(120, 89)
        Me.cmb_receipt_year_1.Name = "cmb_receipt_year_1"
        Me.cmb_receipt_year_1.Size = New System.Drawing.Size(63, 24)
        Me.cmb_receipt_year_1.TabIndex = 10
        '
        'Label8
        '
        Me.Label8.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label8.Location = New System.Drawing.Point(314, 112)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(22, 23)
        Me.Label8.TabIndex = 314
        Me.Label8.Text = "日"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label19
        '
        Me.Label19.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label19.Location = New System.Drawing.Point(252, 112)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(22, 23)
        Me.Label19.TabIndex = 313
        Me.Label19.Text = "月"
        Me.Label19.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label20
        '
        Me.Label20.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label20.Location = New System.Drawing.Point(184, 112)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(22, 23)
        Me.Label20.TabIndex = 312
        Me.Label20.Text = "年"
        Me.Label20.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'cmb_receipt_day_2
        '
        Me.cmb_receipt_day_2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmb_receipt_day_2.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cmb_receipt_day_2.Items.AddRange(New Object() {"", "01", "02", "03", "04", "05", "06", "07", "08", "09", "10", "11", "12", "13", "14", "15", "16", "17", "18", "19", "20", "21", "22", "23", "24", "25", "26", "27", "28", "29", "30", "31"})
        Me.cmb_receipt_day_2.Location = New System.Drawing.Point(274, 112)
        Me.cmb_receipt_day_2.Name = "cmb_receipt_day_2"
        Me.cmb_receipt_day_2.Size = New System.Drawing.Size(39, 24)
        Me.cmb_receipt_day_2.TabIndex = 16
        '
        'cmb_receipt_month_2
        '
        Me.cmb_receipt_month_2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmb_receipt_month_2.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cmb_receipt_month_2.Items.AddRange(New Object() {"", "01", "02", "03", "04", "05", "06", "07", "08", "09", "10", "11", "12"})
        Me.cmb_receipt_month_2.Location = New System.Drawing.Point(206, 112)
        Me.cmb_receipt_month_2.Name = "cmb_receipt_month_2"
        Me.cmb_receipt_month_2.Size = New System.Drawing.Size(45, 24)
        Me.cmb_receipt_month_2.TabIndex = 15
        '
        'cmb_receipt_year_2
        '
        Me.cmb_receipt_year_2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmb_receipt_year_2.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cmb_receipt_year_2.Items.AddRange(New Object() {"1900", "1901", "1902", "1903", "1904", "1905", "1906", "1907", "1908", "1909", "1910", "1911", "1912", "1913", "1914", "1915", "1916", "1917", "1918", "1919", "1920", "1921", "1922", "1923", "1924", "1925", "1926", "1927", "1928", "1929", "1930", "1931", "1932", "1933", "1934", "1935", "1936", "1937", "1938", "1939", "1940", "1941", "1942", "1943", "1944", "1945", "1946", "1947", "1948", "1949", "1950", "1951", "1952", "1953", "1954", "1955", "1956", "1957", "1958", "1959", "1960", "1961", "1962", "1963", "1964", "1965", "1966", "1967", "1968", "1969", "1970", "1971", "1972", "1973", "1974", "1975", "1976", "1977", "1978", "1979", "1980", "1981", "1982", "1983", "1984", "1985", "1986", "1987", "1988", "1989", "1990", "1991", "1992", "1993", "1994", "1995", "1996", "1997", "1998", "1999", "2000", "2001", "2002", "2003", "2004", "2005", "2006", "2007"})
        Me.cmb_receipt_year_2.Location = New System.Drawing.Point(120, 112)
        Me.cmb_receipt_year_2.Name = "cmb_receipt_year_2"
        Me.cmb_receipt_year_2.Size = New System.Drawing.Size(63, 24)
        Me.cmb_receipt_year_2.TabIndex = 14
        '
        'Label21
        '
        Me.Label21.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label21.Location = New System.Drawing.Point(22, 112)
        Me.Label21.Name = "Label21"
        Me.Label21.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label21.Size = New System.Drawing.Size(98, 23)
        Me.Label21.TabIndex = 308
        Me.Label21.Text = "入金予定日２"
        Me.Label21.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label22
        '
        Me.Label22.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label22.Location = New System.Drawing.Point(314, 135)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(22, 23)
        Me.Label22.TabIndex = 321
        Me.Label22.Text = "日"
        Me.Label22.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label23
        '
        Me.Label23.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label23.Location = New System.Drawing.Point(252, 135)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(22, 23)
        Me.Label23.TabIndex = 320
        Me.Label23.Text = "月"
        Me.Label23.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label24
        '
        Me.Label24.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label24.Location = New System.Drawing.Point(184, 135)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(22, 23)
        Me.Label24.TabIndex = 319
        Me.Label24.Text = "年"
        Me.Label24.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'cmb_receipt_day_3
        '
        Me.cmb_receipt_day_3.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmb_receipt_day_3.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cmb_receipt_day_3.Items.AddRange(New Object() {"", "01", "02", "03", "04", "05", "06", "07", "08", "09", "10", "11", "12", "13", "14", "15", "16", "17", "18", "19", "20", "21", "22", "23", "24", "25", "26", "27", "28", "29", "30", "31"})
        Me.cmb_receipt_day_3.Location = New System.Drawing.Point(274, 135)
        Me.cmb_receipt_day_3.Name = "cmb_receipt_day_3"
        Me.cmb_receipt_day_3.Size = New System.Drawing.Size(39, 24)
        Me.cmb_receipt_day_3.TabIndex = 20
        '
        'cmb_receipt_month_3
        '
        Me.cmb_receipt_month_3.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmb_receipt_month_3.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cmb_receipt_month_3.Items.AddRange(New Object() {"", "01", "02", "03", "04", "05", "06", "07", "08", "09", "10", "11", "12"})
        Me.cmb_receipt_month_3.Location = New System.Drawing.Point(206, 135)
        Me.cmb_receipt_month_3.Name = "cmb_receipt_month_3"
        Me.cmb_receipt_month_3.Size = New System.Drawing.Size(45, 24)
        Me.cmb_receipt_month_3.TabIndex = 19
        '
        'cmb_receipt_year_3
        '
        Me.cmb_receipt_year_3.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmb_receipt_year_3.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cmb_receipt_year_3.Items.AddRange(New Object() {"1900", "1901", "1902", "1903", "1904", "1905", "1906", "1907", "1908", "1909", "1910", "1911", "1912", "1913", "1914", "1915", "1916", "1917", "1918", "1919", "1920", "1921", "1922", "1923", "1924", "1925", "1926", "1927", "1928", "1929", "1930", "1931", "1932", "1933", "1934", "1935", "1936", "1937", "1938", "1939", "1940", "1941", "1942", "1943", "1944", "1945", "1946", "1947", "1948", "1949", "1950", "1951", "1952", "1953", "1954", "1955", "1956", "1957", "1958", "1959", "1960", "1961", "1962", "1963", "1964", "1965", "1966", "1967", "1968", "1969", "1970", "1971", "1972", "1973", "1974", "1975", "1976", "1977", "1978", "1979", "1980", "1981", "1982", "1983", "1984", "1985", "1986", "1987", "1988", "1989", "1990", "1991", "1992", "1993", "1994", "1995", "1996", "1997", "1998", "1999", "2000", "2001", "2002", "2003", "2004", "2005", "2006", "2007"})
        Me.cmb_receipt_year_3.Location = New System.Drawing.Point(120, 135)
        Me.cmb_receipt_year_3.Name = "cmb_receipt_year_3"
        Me.cmb_receipt_year_3.Size = New System.Drawing.Size(63, 24)
        Me.cmb_receipt_year_3.TabIndex = 18
        '
        'Label25
        '
        Me.Label25.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label25.Location = New System.Drawing.Point(22, 135)
        Me.Label25.Name = "Label25"
        Me.Label25.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label25.Size = New System.Drawing.Size(98, 23)
        Me.Label25.TabIndex = 315
        Me.Label25.Text = "入金予定日３"
        Me.Label25.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label26
        '
        Me.Label26.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label26.Location = New System.Drawing.Point(314, 158)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(22, 23)
        Me.Label26.TabIndex = 328
        Me.Label26.Text = "日"
        Me.Label26.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label27
        '
        Me.Label27.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label27.Location = New System.Drawing.Point(252, 158)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(22, 23)
        Me.Label27.TabIndex = 327
        Me.Label27.Text = "月"
        Me.Label27.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label28
        '
        Me.Label28.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label28.Location = New System.Drawing.Point(184, 158)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(22, 23)
        Me.Label28.TabIndex = 326
        Me.Label28.Text = "年"
        Me.Label28.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'cmb_receipt_day_4
        '
        Me.cmb_receipt_day_4.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmb_receipt_day_4.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cmb_receipt_day_4.Items.AddRange(New Object() {"", "01", "02", "03", "04", "05", "06", "07", "08", "09", "10", "11", "12", "13", "14", "15", "16", "17", "18", "19", "20", "21", "22", "23", "24", "25", "26", "27", "28", "29", "30", "31"})
        Me.cmb_receipt_day_4.Location = New System.Drawing.Point(274, 158)
        Me.cmb_receipt_day_4.Name = "cmb_receipt_day_4"
        Me.cmb_receipt_day_4.Size = New System.Drawing.Size(39, 24)
        Me.cmb_receipt_day_4.TabIndex = 24
        '
        'cmb_receipt_month_4
        '
        Me.cmb_receipt_month_4.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmb_receipt_month_4.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cmb_receipt_month_4.Items.AddRange(New Object() {"", "01", "02", "03", "04", "05", "06", "07", "08", "09", "10", "11", "12"})
        Me.cmb_receipt_month_4.Location = New System.Drawing.Point(206, 158)
        Me.cmb_receipt_month_4.Name = "cmb_receipt_month_4"
        Me.cmb_receipt_month_4.Size = New System.Drawing.Size(45, 24)
        Me.cmb_receipt_month_4.TabIndex = 23
        '
        'cmb_receipt_year_4
        '
        Me.cmb_receipt_year_4.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmb_receipt_year_4.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cmb_receipt_year_4.Items.AddRange(New Object() {"1900", "1901", "1902", "1903", "1904", "1905", "1906", "1907", "1908", "1909", "1910", "1911", "1912", "1913", "1914", "1915", "1916", "1917", "1918", "1919", "1920", "1921", "1922", "1923", "1924", "1925", "1926", "1927", "1928", "1929", "1930", "1931", "1932", "1933", "1934", "1935", "1936", "1937", "1938", "1939", "1940", "1941", "1942", "1943", "1944", "1945", "1946", "1947", "1948", "1949", "1950", "1951", "1952", "1953", "1954", "1955", "1956", "1957", "1958", "1959", "1960", "1961", "1962", "1963", "1964", "1965", "1966", "1967", "1968", "1969", "1970", "1971", "1972", "1973", "1974", "1975", "1976", "1977", "1978", "1979", "1980", "1981", "1982", "1983", "1984", "1985", "1986", "1987", "1988", "1989", "1990", "1991", "1992", "1993", "1994", "1995", "1996", "1997", "1998", "1999", "2000", "2001", "2002", "2003", "2004", "2005", "2006", "2007"})
        Me.cmb_receipt_year_4.Location = New System.Drawing.Point(120, 158)
        Me.cmb_receipt_year_4.Name = "cmb_receipt_year_4"
        Me.cmb_receipt_year_4.Size = New System.Drawing.Size(63, 24)
        Me.cmb_receipt_year_4.TabIndex = 22
        '
        'Label29
        '
        Me.Label29.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label29.Location = New System.Drawing.Point(22, 158)
        Me.Label29.Name = "Label29"
        Me.Label29.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label29.Size = New System.Drawing.Size(98, 23)
        Me.Label29.TabIndex = 322
        Me.Label29.Text = "入金予定日４"
        Me.Label29.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label30
        '
        Me.Label30.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label30.Location = New System.Drawing.Point(314, 181)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(22, 23)
        Me.Label30.TabIndex = 335
        Me.Label30.Text = "日"
        Me.Label30.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label31
        '
        Me.Label31.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label31.Location = New System.Drawing.Point(252, 181)
        Me.Label31.Name = "Label31"
        Me.Label31.Size = New System.Drawing.Size(22, 23)
        Me.Label31.TabIndex = 334
        Me.Label31.Text = "月"
        Me.Label31.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label32
        '
        Me.Label32.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label32.Location = New System.Drawing.Point(184, 181)
        Me.Label32.Name = "Label32"
        Me.Label32.Size = New System.Drawing.Size(22, 23)
        Me.Label32.TabIndex = 333
        Me.Label32.Text = "年"
        Me.Label32.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'cmb_receipt_day_5
        '
        Me.cmb_receipt_day_5.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmb_receipt_day_5.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cmb_receipt_day_5.Items.AddRange(New Object() {"", "01", "02", "03", "04", "05", "06", "07", "08", "09", "10", "11", "12", "13", "14", "15", "16", "17", "18", "19", "20", "21", "22", "23", "24", "25", "26", "27", "28", "29", "30", "31"})
        Me.cmb_receipt_day_5.Location = New System.Drawing.Point(274, 181)
        Me.cmb_receipt_day_5.Name = "cmb_receipt_day_5"
        Me.cmb_receipt_day_5.Size = New System.Drawing.Size(39, 24)
        Me.cmb_receipt_day_5.TabIndex = 28
        '
        'cmb_receipt_month_5
        '
        Me.cmb_receipt_month_5.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmb_receipt_month_5.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cmb_receipt_month_5.Items.AddRange(New Object() {"", "01", "02", "03", "04", "05", "06", "07", "08", "09", "10", "11", "12"})
        Me.cmb_receipt_month_5.Location = New System.Drawing.Point(206, 181)
        Me.cmb_receipt_month_5.Name = "cmb_receipt_month_5"
        Me.cmb_receipt_month_5.Size = New System.Drawing.Size(45, 24)
        Me.cmb_receipt_month_5.TabIndex = 27
        '
        'cmb_receipt_year_5
        '
        Me.cmb_receipt_year_5.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmb_receipt_year_5.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cmb_receipt_year_5.Items.AddRange(New Object() {"1900", "1901", "1902", "1903", "1904", "1905", "1906", "1907", "1908", "1909", "1910", "1911", "1912", "1913", "1914", "1915", "1916", "1917", "1918", "1919", "1920", "1921", "1922", "1923", "1924", "1925", "1926", "1927", "1928", "1929", "1930", "1931", "1932", "1933", "1934", "1935", "1936", "1937", "1938", "1939", "1940", "1941", "1942", "1943", "1944", "1945", "1946", "1947", "1948", "1949", "1950", "1951", "1952", "1953", "1954", "1955", "1956", "1957", "1958", "1959", "1960", "1961", "1962", "1963", "1964", "1965", "1966", "1967", "1968", "1969", "1970", "1971", "1972", "1973", "1974", "1975", "1976", "1977", "1978", "1979", "1980", "1981", "1982", "1983", "1984", "1985", "1986", "1987", "1988", "1989", "1990", "1991", "1992", "1993", "1994", "1995", "1996", "1997", "1998", "1999", "2000", "2001", "2002", "2003", "2004", "2005", "2006", "2007"})
        Me.cmb_receipt_year_5.Location = New System.Drawing.Point(120, 181)
        Me.cmb_receipt_year_5.Name = "cmb_receipt_year_5"
        Me.cmb_receipt_year_5.Size = New System.Drawing.Size(63, 24)
        Me.cmb_receipt_year_5.TabIndex = 26
        '
        'Label33
        '
        Me.Label33.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label33.Location = New System.Drawing.Point(22, 181)
        Me.Label33.Name = "Label33"
        Me.Label33.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label33.Size = New System.Drawing.Size(98, 23)
        Me.Label33.TabIndex = 329
        Me.Label33.Text = "入金予定日５"
        Me.Label33.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label34
        '
        Me.Label34.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label34.Location = New System.Drawing.Point(342, 91)
        Me.Label34.Name = "Label34"
        Me.Label34.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label34.Size = New System.Drawing.Size(98, 23)
        Me.Label34.TabIndex = 337
        Me.Label34.Text = "入金額１"
        Me.Label34.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label35
        '
        Me.Label35.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label35.Location = New System.Drawing.Point(342, 114)
        Me.Label35.Name = "Label35"
        Me.Label35.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label35.Size = New System.Drawing.Size(98, 23)
        Me.Label35.TabIndex = 338
        Me.Label35.Text = "入金額２"
        Me.Label35.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label36
        '
        Me.Label36.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label36.Location = New System.Drawing.Point(342, 137)
        Me.Label36.Name = "Label36"
        Me.Label36.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label36.Size = New System.Drawing.Size(98, 23)
        Me.Label36.TabIndex = 339
        Me.Label36.Text = "入金額３"
        Me.Label36.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label37
        '
        Me.Label37.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label37.Location = New System.Drawing.Point(342, 160)
        Me.Label37.Name = "Label37"
        Me.Label37.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label37.Size = New System.Drawing.Size(98, 23)
        Me.Label37.TabIndex = 340
        Me.Label37.Text = "入金額４"
        Me.Label37.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label38
        '
        Me.Label38.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label38.Location = New System.Drawing.Point(342, 183)
        Me.Label38.Name = "Label38"
        Me.Label38.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label38.Size = New System.Drawing.Size(98, 23)
        Me.Label38.TabIndex = 341
        Me.Label38.Text = "入金額５"
        Me.Label38.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txt_receipt_money_5
        '
        Me.txt_receipt_money_5.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt_receipt_money_5.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txt_receipt_money_5.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txt_receipt_money_5.LmitType = SybeRio.LimitTextBox.num_LmitType.NUMERIC
        Me.txt_receipt_money_5.Location = New System.Drawing.Point(440, 183)
        Me.txt_receipt_money_5.MaxLength = 8
        Me.txt_receipt_money_5.Name = "txt_receipt_money_5"
        Me.txt_receipt_money_5.Size = New System.Drawing.Size(101, 23)
        Me.txt_receipt_money_5.TabIndex = 29
        Me.txt_receipt_money_5.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txt_receipt_money_4
        '
        Me.txt_receipt_money_4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt_receipt_money_4.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txt_receipt_money_4.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txt_receipt_money_4.LmitType = SybeRio.LimitTextBox.num_LmitType.NUMERIC
        Me.txt_receipt_money_4.Location = New System.Drawing.Point(440, 160)
        Me.txt_receipt_money_4.MaxLength = 8
        Me.txt_receipt_money_4.Name = "txt_receipt_money_4"
        Me.txt_receipt_money_4.Size = New System.Drawing.Size(101, 23)
        Me.txt_receipt_money_4.TabIndex = 25
        Me.txt_receipt_money_4.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txt_receipt_money_3
        '
        Me.txt_receipt_money_3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt_receipt_money_3.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txt_receipt_money_3.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txt_receipt_money_3.LmitType = SybeRio.LimitTextBox.num_LmitType.NUMERIC
        Me.txt_receipt_money_3.Location = New System.Drawing.Point(440, 137)
        Me.txt_receipt_money_3.MaxLength = 8
        Me.txt_receipt_money_3.Name = "txt_receipt_money_3"
        Me.txt_receipt_money_3.Size = New System.Drawing.Size(101, 23)
        Me.txt_receipt_money_3.TabIndex = 21
        Me.txt_receipt_money_3.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txt_receipt_money_2
        '
        Me.txt_receipt_money_2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt_receipt_money_2.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txt_receipt_money_2.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txt_receipt_money_2.LmitType = SybeRio.LimitTextBox.num_LmitType.NUMERIC
        Me.txt_receipt_money_2.Location = New System.Drawing.Point(440, 114)
        Me.txt_receipt_money_2.MaxLength = 8
        Me.txt_receipt_money_2.Name = "txt_receipt_money_2"
        Me.txt_receipt_money_2.Size = New System.Drawing.Size(101, 23)
        Me.txt_receipt_money_2.TabIndex = 17
        Me.txt_receipt_money_2.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txt_receipt_money_1
        '
        Me.txt_receipt_money_1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt_receipt_money_1.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txt_receipt_money_1.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txt_receipt_money_1.LmitType = SybeRio.LimitTextBox.num_LmitType.NUMERIC
        Me.txt_receipt_money_1.Location = New System.Drawing.Point(440, 91)
        Me.txt_receipt_money_1.MaxLength = 8
        Me.txt_receipt_money_1.Name = "txt_receipt_money_1"
        Me.txt_receipt_money_1.Size = New System.Drawing.Size(101, 23)
        Me.txt_receipt_money_1.TabIndex = 13
        Me.txt_receipt_money_1.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txt_gross_margin_rate
        '
        Me.txt_gross_margin_rate.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt_gross_margin_rate.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txt_gross_margin_rate.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txt_gross_margin_rate.LmitType = SybeRio.LimitTextBox.num_LmitType.NUMERIC
        Me.txt_gross_margin_rate.Location = New System.Drawing.Point(120, 273)
        Me.txt_gross_margin_rate.MaxLength = 10
        Me.txt_gross_margin_rate.Name = "txt_gross_margin_rate"
        Me.txt_gross_margin_rate.ReadOnly = True
        Me.txt_gross_margin_rate.Size = New System.Drawing.Size(131, 23)
        Me.txt_gross_margin_rate.TabIndex = 33
        Me.txt_gross_margin_rate.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txt_gross_margin_money
        '
        Me.txt_gross_margin_money.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt_gross_margin_money.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txt_gross_margin_money.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txt_gross_margin_money.LmitType = SybeRio.LimitTextBox.num_LmitType.NUMERIC
        Me.txt_gross_margin_money.Location = New System.Drawing.Point(120, 250)
        Me.txt_gross_margin_money.MaxLength = 10
        Me.txt_gross_margin_money.Name = "txt_gross_margin_money"
        Me.txt_gross_margin_money.ReadOnly = True
        Me.txt_gross_margin_money.Size = New System.Drawing.Size(131, 23)
        Me.txt_gross_margin_money.TabIndex = 32
        Me.txt_gross_margin_money.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txt_cost
        '
        Me.txt_cost.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt_cost.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txt_cost.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txt_cost.LmitType = SybeRio.LimitTextBox.num_LmitType.DECIMAL_NUM
        Me.txt_cost.Location = New System.Drawing.Point(120, 227)
        Me.txt_cost.MaxLength = 8
        Me.txt_cost.Name = "txt_cost"
        Me.txt_cost.Size = New System.Drawing.Size(131, 23)
        Me.txt_cost.TabIndex = 31
        Me.txt_cost.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txt_order_money
        '
        Me.txt_order_money.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt_order_money.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txt_order_money.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txt_order_money.LmitType = SybeRio.LimitTextBox.num_LmitType.DECIMAL_NUM
        Me.txt_order_money.Location = New System.Drawing.Point(120, 204)
        Me.txt_order_money.MaxLength = 8
        Me.txt_order_money.Name = "txt_order_money"
        Me.txt_order_money.Size = New System.Drawing.Size(131, 23)
        Me.txt_order_money.TabIndex = 30
        Me.txt_order_money.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'frm_order_info
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(563, 468)
        Me.Controls.Add(Me.txt_receipt_money_5)
        Me.Controls.Add(Me.txt_receipt_money_4)
        Me.Controls.Add(Me.txt_receipt_money_3)
        Me.Controls.Add(Me.txt_receipt_money_2)
        Me.Controls.Add(Me.Label38)
        Me.Controls.Add(Me.Label37)
        Me.Controls.Add(Me.Label36)
        Me.Controls.Add(Me.Label35)
        Me.Controls.Add(Me.Label34)
        Me.Controls.Add(Me.txt_receipt_money_1)
        Me.Controls.Add(Me.Label30)
        Me.Controls.Add(Me.Label31)
        Me.Controls.Add(Me.Label32)
        Me.Controls.Add(Me.cmb_receipt_day_5)
        Me.Controls.Add(Me.cmb_receipt_month_5)
        Me.Controls.Add(Me.cmb_receipt_year_5)
        Me.Controls.Add(Me.Label33)
        Me.Controls.Add(Me.Label26)
        Me.Controls.Add(Me.Label27)
        Me.Controls.Add(Me.Label28)
        Me.Controls.Add(Me.cmb_receipt_day_4)
        Me.Controls.Add(Me.cmb_receipt_month_4)
        Me.Controls.Add(Me.cmb_receipt_year_4)
        Me.Controls.Add(Me.Label29)
        Me.Controls.Add(Me.Label22)
        Me.Controls.Add(Me.Label23)
        Me.Controls.Add(Me.Label24)
        Me.Controls.Add(Me.cmb_receipt_day_3)
        Me.Controls.Add(Me.cmb_receipt_month_3)
        Me.Controls.Add(Me.cmb_receipt_year_3)
        Me.Controls.Add(Me.Label25)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.Label19)
        Me.Controls.Add(Me.Label20)
        Me.Controls.Add(Me.cmb_receipt_day_2)
        Me.Controls.Add(Me.cmb_receipt_month_2)
        Me.Controls.Add(Me.cmb_receipt_year_2)
        Me.Controls.Add(Me.Label21)
        Me.Controls.Add(Me.txt_gross_margin_rate)
        Me.Controls.Add(Me.txt_gross_margin_money)
        Me.Controls.Add(Me.txt_cost)
        Me.Controls.Add(Me.txt_order_money)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.Label18)
        Me.Controls.Add(Me.cmb_receipt_day_1)
        Me.Controls.Add(Me.cmb_receipt_month_1)
        Me.Controls.Add(Me.cmb_receipt_year_1)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.btn_cancel)
        Me.Controls.Add(Me.btn_regist)
        Me.Controls.Add(Me.txt_memo)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.cmb_completion_day)
        Me.Controls.Add(Me.cmb_completion_month)
        Me.Controls.Add(Me.cmb_completion_year)
        Me.Controls.Add(Me.Label17)
        Me.Controls.Add(Me.Label16)
        Me.Controls.Add(Me.Label15)
        Me.Controls.Add(Me.Label14)
        Me.Controls.Add(Me.Label13)
        Me.Controls.Add(Me.Label12)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.Label10)
        Me.Controls.Add(Me.Label11)
        Me.Controls.Add(Me.cmb_order_day)
        Me.Controls.Add(Me.cmb_order_month)
        Me.Controls.Add(Me.cmb_order_year)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.lbl_birthday)
        Me.Controls.Add(Me.Label45)
        Me.Controls.Add(Me.Label46)
        Me.Controls.Add(Me.Label47)
        Me.Controls.Add(Me.cmb_construction_day)
        Me.Controls.Add(Me.cmb_construction_month)
        Me.Controls.Add(Me.cmb_construction_year)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frm_order_info"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "受注情報"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents btn_cancel As System.Windows.Forms.Button
    Friend WithEvents btn_regist As System.Windows.Forms.Button
    Friend WithEvents txt_memo As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents cmb_completion_day As System.Windows.Forms.ComboBox
    Friend WithEvents cmb_completion_month As System.Windows.Forms.ComboBox
    Friend WithEvents cmb_completion_year As System.Windows.Forms.ComboBox
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents cmb_order_day As System.Windows.Forms.ComboBox
    Friend WithEvents cmb_order_month As System.Windows.Forms.ComboBox
    Friend WithEvents cmb_order_year As System.Windows.Forms.ComboBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents lbl_birthday As System.Windows.Forms.Label
    Friend WithEvents Label45 As System.Windows.Forms.Label
    Friend WithEvents Label46 As System.Windows.Forms.Label
    Friend WithEvents Label47 As System.Windows.Forms.Label
    Friend WithEvents cmb_construction_day As System.Windows.Forms.ComboBox
    Friend WithEvents cmb_construction_month As System.Windows.Forms.ComboBox
    Friend WithEvents cmb_construction_year As System.Windows.Forms.ComboBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents cmb_receipt_day_1 As System.Windows.Forms.ComboBox
    Friend WithEvents cmb_receipt_month_1 As System.Windows.Forms.ComboBox
    Friend WithEvents cmb_receipt_year_1 As System.Windows.Forms.ComboBox
    Friend WithEvents txt_order_money As SybeRio.LimitTextBox
    Friend WithEvents txt_cost As SybeRio.LimitTextBox
    Friend WithEvents txt_gross_margin_money As SybeRio.LimitTextBox
    Friend WithEvents txt_gross_margin_rate As SybeRio.LimitTextBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents cmb_receipt_day_2 As System.Windows.Forms.ComboBox
    Friend WithEvents cmb_receipt_month_2 As System.Windows.Forms.ComboBox
    Friend WithEvents cmb_receipt_year_2 As System.Windows.Forms.ComboBox
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents Label23 As System.Windows.Forms.Label
    Friend WithEvents Label24 As System.Windows.Forms.Label
    Friend WithEvents cmb_receipt_day_3 As System.Windows.Forms.ComboBox
    Friend WithEvents cmb_receipt_month_3 As System.Windows.Forms.ComboBox
    Friend WithEvents cmb_receipt_year_3 As System.Windows.Forms.ComboBox
    Friend WithEvents Label25 As System.Windows.Forms.Label
    Friend WithEvents Label26 As System.Windows.Forms.Label
    Friend WithEvents Label27 As System.Windows.Forms.Label
    Friend WithEvents Label28 As System.Windows.Forms.Label
    Friend WithEvents cmb_receipt_day_4 As System.Windows.Forms.ComboBox
    Friend WithEvents cmb_receipt_month_4 As System.Windows.Forms.ComboBox
    Friend WithEvents cmb_receipt_year_4 As System.Windows.Forms.ComboBox
    Friend WithEvents Label29 As System.Windows.Forms.Label
    Friend WithEvents Label30 As System.Windows.Forms.Label
    Friend WithEvents Label31 As System.Windows.Forms.Label
    Friend WithEvents Label32 As System.Windows.Forms.Label
    Friend WithEvents cmb_receipt_day_5 As System.Windows.Forms.ComboBox
    Friend WithEvents cmb_receipt_month_5 As System.Windows.Forms.ComboBox
    Friend WithEvents cmb_receipt_year_5 As System.Windows.Forms.ComboBox
    Friend WithEvents Label33 As System.Windows.Forms.Label
    Friend WithEvents txt_receipt_money_1 As SybeRio.LimitTextBox
    Friend WithEvents Label34 As System.Windows.Forms.Label
    Friend WithEvents Label35 As System.Windows.Forms.Label
    Friend WithEvents Label36 As System.Windows.Forms.Label
    Friend WithEvents Label37 As System.Windows.Forms.Label
    Friend WithEvents Label38 As System.Windows.Forms.Label
    Friend WithEvents txt_receipt_money_2 As SybeRio.LimitTextBox
    Friend WithEvents txt_receipt_money_3 As SybeRio.LimitTextBox
    Friend WithEvents txt_receipt_money_4 As SybeRio.LimitTextBox
    Friend WithEvents txt_receipt_money_5 As SybeRio.LimitTextBox
End Class
