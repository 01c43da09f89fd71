<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frm_estimate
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
        Me.cmb_estimator = New System.Windows.Forms.ComboBox
        Me.Label45 = New System.Windows.Forms.Label
        Me.Label46 = New System.Windows.Forms.Label
        Me.Label47 = New System.Windows.Forms.Label
        Me.cmb_order_day = New System.Windows.Forms.ComboBox
        Me.cmb_order_month = New System.Windows.Forms.ComboBox
        Me.cmb_order_year = New System.Windows.Forms.ComboBox
        Me.lbl_birthday = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.Label10 = New System.Windows.Forms.Label
        Me.Label11 = New System.Windows.Forms.Label
        Me.cmb_estimate_day = New System.Windows.Forms.ComboBox
        Me.cmb_estimate_month = New System.Windows.Forms.ComboBox
        Me.cmb_estimate_year = New System.Windows.Forms.ComboBox
        Me.Label12 = New System.Windows.Forms.Label
        Me.Label13 = New System.Windows.Forms.Label
        Me.Label14 = New System.Windows.Forms.Label
        Me.Label15 = New System.Windows.Forms.Label
        Me.Label16 = New System.Windows.Forms.Label
        Me.Label17 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.Label5 = New System.Windows.Forms.Label
        Me.Label6 = New System.Windows.Forms.Label
        Me.cmb_completion_day = New System.Windows.Forms.ComboBox
        Me.cmb_completion_month = New System.Windows.Forms.ComboBox
        Me.cmb_completion_year = New System.Windows.Forms.ComboBox
        Me.txt_memo = New System.Windows.Forms.TextBox
        Me.btn_regist = New System.Windows.Forms.Button
        Me.btn_cancel = New System.Windows.Forms.Button
        Me.txt_gross_margin_rate = New SybeRio.LimitTextBox
        Me.txt_gross_margin = New SybeRio.LimitTextBox
        Me.txt_cost = New SybeRio.LimitTextBox
        Me.txt_estimate_money = New SybeRio.LimitTextBox
        Me.Label7 = New System.Windows.Forms.Label
        Me.txt_construction_name = New System.Windows.Forms.TextBox
        Me.SuspendLayout()
        '
        'cmb_estimator
        '
        Me.cmb_estimator.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmb_estimator.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cmb_estimator.FormattingEnabled = True
        Me.cmb_estimator.Location = New System.Drawing.Point(125, 72)
        Me.cmb_estimator.Name = "cmb_estimator"
        Me.cmb_estimator.Size = New System.Drawing.Size(178, 24)
        Me.cmb_estimator.TabIndex = 4
        '
        'Label45
        '
        Me.Label45.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label45.Location = New System.Drawing.Point(319, 96)
        Me.Label45.Name = "Label45"
        Me.Label45.Size = New System.Drawing.Size(22, 23)
        Me.Label45.TabIndex = 230
        Me.Label45.Text = "日"
        Me.Label45.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label46
        '
        Me.Label46.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label46.Location = New System.Drawing.Point(257, 96)
        Me.Label46.Name = "Label46"
        Me.Label46.Size = New System.Drawing.Size(22, 23)
        Me.Label46.TabIndex = 229
        Me.Label46.Text = "月"
        Me.Label46.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label47
        '
        Me.Label47.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label47.Location = New System.Drawing.Point(189, 96)
        Me.Label47.Name = "Label47"
        Me.Label47.Size = New System.Drawing.Size(22, 23)
        Me.Label47.TabIndex = 228
        Me.Label47.Text = "年"
        Me.Label47.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'cmb_order_day
        '
        Me.cmb_order_day.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmb_order_day.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cmb_order_day.Items.AddRange(New Object() {"01", "02", "03", "04", "05", "06", "07", "08", "09", "10", "11", "12", "13", "14", "15", "16", "17", "18", "19", "20", "21", "22", "23", "24", "25", "26", "27", "28", "29", "30", "31"})
        Me.cmb_order_day.Location = New System.Drawing.Point(279, 96)
        Me.cmb_order_day.Name = "cmb_order_day"
        Me.cmb_order_day.Size = New System.Drawing.Size(39, 24)
        Me.cmb_order_day.TabIndex = 7
        '
        'cmb_order_month
        '
        Me.cmb_order_month.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmb_order_month.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cmb_order_month.Items.AddRange(New Object() {"01", "02", "03", "04", "05", "06", "07", "08", "09", "10", "11", "12"})
        Me.cmb_order_month.Location = New System.Drawing.Point(211, 96)
        Me.cmb_order_month.Name = "cmb_order_month"
        Me.cmb_order_month.Size = New System.Drawing.Size(45, 24)
        Me.cmb_order_month.TabIndex = 6
        '
        'cmb_order_year
        '
        Me.cmb_order_year.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmb_order_year.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cmb_order_year.Items.AddRange(New Object() {"1900", "1901", "1902", "1903", "1904", "1905", "1906", "1907", "1908", "1909", "1910", "1911", "1912", "1913", "1914", "1915", "1916", "1917", "1918", "1919", "1920", "1921", "1922", "1923", "1924", "1925", "1926", "1927", "1928", "1929", "1930", "1931", "1932", "1933", "1934", "1935", "1936", "1937", "1938", "1939", "1940", "1941", "1942", "1943", "1944", "1945", "1946", "1947", "1948", "1949", "1950", "1951", "1952", "1953", "1954", "1955", "1956", "1957", "1958", "1959", "1960", "1961", "1962", "1963", "1964", "1965", "1966", "1967", "1968", "1969", "1970", "1971", "1972", "1973", "1974", "1975", "1976", "1977", "1978", "1979", "1980", "1981", "1982", "1983", "1984", "1985", "1986", "1987", "1988", "1989", "1990", "1991", "1992", "1993", "1994", "1995", "1996", "1997", "1998", "1999", "2000", "2001", "2002", "2003", "2004", "2005", "2006", "2007"})
        Me.cmb_order_year.Location = New System.Drawing.Point(125, 96)
        Me.cmb_order_year.Name = "cmb_order_year"
        Me.cmb_order_year.Size = New System.Drawing.Size(63, 24)
        Me.cmb_order_year.TabIndex = 5
        '
        'lbl_birthday
        '
        Me.lbl_birthday.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_birthday.Location = New System.Drawing.Point(27, 95)
        Me.lbl_birthday.Name = "lbl_birthday"
        Me.lbl_birthday.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbl_birthday.Size = New System.Drawing.Size(98, 23)
        Me.lbl_birthday.TabIndex = 231
        Me.lbl_birthday.Text = "受注予定日"
        Me.lbl_birthday.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label3
        '
        Me.Label3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label3.Location = New System.Drawing.Point(27, 72)
        Me.Label3.Name = "Label3"
        Me.Label3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label3.Size = New System.Drawing.Size(98, 23)
        Me.Label3.TabIndex = 232
        Me.Label3.Text = "見積担当者"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label2
        '
        Me.Label2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label2.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.Blue
        Me.Label2.Location = New System.Drawing.Point(27, 49)
        Me.Label2.Name = "Label2"
        Me.Label2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label2.Size = New System.Drawing.Size(98, 23)
        Me.Label2.TabIndex = 233
        Me.Label2.Text = "見積日"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label1
        '
        Me.Label1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label1.Location = New System.Drawing.Point(319, 49)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(22, 23)
        Me.Label1.TabIndex = 239
        Me.Label1.Text = "日"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label10
        '
        Me.Label10.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label10.Location = New System.Drawing.Point(257, 49)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(22, 23)
        Me.Label10.TabIndex = 238
        Me.Label10.Text = "月"
        Me.Label10.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label11
        '
        Me.Label11.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label11.Location = New System.Drawing.Point(189, 49)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(22, 23)
        Me.Label11.TabIndex = 237
        Me.Label11.Text = "年"
        Me.Label11.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'cmb_estimate_day
        '
        Me.cmb_estimate_day.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmb_estimate_day.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cmb_estimate_day.Items.AddRange(New Object() {"01", "02", "03", "04", "05", "06", "07", "08", "09", "10", "11", "12", "13", "14", "15", "16", "17", "18", "19", "20", "21", "22", "23", "24", "25", "26", "27", "28", "29", "30", "31"})
        Me.cmb_estimate_day.Location = New System.Drawing.Point(279, 49)
        Me.cmb_estimate_day.Name = "cmb_estimate_day"
        Me.cmb_estimate_day.Size = New System.Drawing.Size(39, 24)
        Me.cmb_estimate_day.TabIndex = 3
        '
        'cmb_estimate_month
        '
        Me.cmb_estimate_month.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmb_estimate_month.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cmb_estimate_month.Items.AddRange(New Object() {"01", "02", "03", "04", "05", "06", "07", "08", "09", "10", "11", "12"})
        Me.cmb_estimate_month.Location = New System.Drawing.Point(211, 49)
        Me.cmb_estimate_month.Name = "cmb_estimate_month"
        Me.cmb_estimate_month.Size = New System.Drawing.Size(45, 24)
        Me.cmb_estimate_month.TabIndex = 2
        '
        'cmb_estimate_year
        '
        Me.cmb_estimate_year.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmb_estimate_year.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cmb_estimate_year.Items.AddRange(New Object() {"1900", "1901", "1902", "1903", "1904", "1905", "1906", "1907", "1908", "1909", "1910", "1911", "1912", "1913", "1914", "1915", "1916", "1917", "1918", "1919", "1920", "1921", "1922", "1923", "1924", "1925", "1926", "1927", "1928", "1929", "1930", "1931", "1932", "1933", "1934", "1935", "1936", "1937", "1938", "1939", "1940", "1941", "1942", "1943", "1944", "1945", "1946", "1947", "1948", "1949", "1950", "1951", "1952", "1953", "1954", "1955", "1956", "1957", "1958", "1959", "1960", "1961", "1962", "1963", "1964", "1965", "1966", "1967", "1968", "1969", "1970", "1971", "1972", "1973", "1974", "1975", "1976", "1977", "1978", "1979", "1980", "1981", "1982", "1983", "1984", "1985", "1986", "1987", "1988", "1989", "1990", "1991", "1992", "1993", "1994", "1995", "1996", "1997", "1998", "1999", "2000", "2001", "2002", "2003", "2004", "2005", "2006", "2007"})
        Me.cmb_estimate_year.Location = New System.Drawing.Point(125, 49)
        Me.cmb_estimate_year.Name = "cmb_estimate_year"
        Me.cmb_estimate_year.Size = New System.Drawing.Size(63, 24)
        Me.cmb_estimate_year.TabIndex = 1
        '
        'Label12
        '
        Me.Label12.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label12.Location = New System.Drawing.Point(27, 118)
        Me.Label12.Name = "Label12"
        Me.Label12.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label12.Size = New System.Drawing.Size(98, 23)
        Me.Label12.TabIndex = 240
        Me.Label12.Text = "工事完了予定日"
        Me.Label12.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label13
        '
        Me.Label13.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label13.Location = New System.Drawing.Point(27, 233)
        Me.Label13.Name = "Label13"
        Me.Label13.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label13.Size = New System.Drawing.Size(98, 108)
        Me.Label13.TabIndex = 242
        Me.Label13.Text = "メモ" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "(200文字)"
        Me.Label13.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label14
        '
        Me.Label14.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label14.Location = New System.Drawing.Point(27, 210)
        Me.Label14.Name = "Label14"
        Me.Label14.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label14.Size = New System.Drawing.Size(98, 23)
        Me.Label14.TabIndex = 243
        Me.Label14.Text = "粗利率"
        Me.Label14.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label15
        '
        Me.Label15.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label15.Location = New System.Drawing.Point(27, 187)
        Me.Label15.Name = "Label15"
        Me.Label15.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label15.Size = New System.Drawing.Size(98, 23)
        Me.Label15.TabIndex = 244
        Me.Label15.Text = "粗利額"
        Me.Label15.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label16
        '
        Me.Label16.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label16.Location = New System.Drawing.Point(27, 164)
        Me.Label16.Name = "Label16"
        Me.Label16.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label16.Size = New System.Drawing.Size(98, 23)
        Me.Label16.TabIndex = 245
        Me.Label16.Text = "原価"
        Me.Label16.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label17
        '
        Me.Label17.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label17.Location = New System.Drawing.Point(27, 141)
        Me.Label17.Name = "Label17"
        Me.Label17.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label17.Size = New System.Drawing.Size(98, 23)
        Me.Label17.TabIndex = 246
        Me.Label17.Text = "見積金額"
        Me.Label17.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label4
        '
        Me.Label4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label4.Location = New System.Drawing.Point(319, 118)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(22, 23)
        Me.Label4.TabIndex = 252
        Me.Label4.Text = "日"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label5
        '
        Me.Label5.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label5.Location = New System.Drawing.Point(257, 118)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(22, 23)
        Me.Label5.TabIndex = 251
        Me.Label5.Text = "月"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label6
        '
        Me.Label6.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label6.Location = New System.Drawing.Point(189, 118)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(22, 23)
        Me.Label6.TabIndex = 250
        Me.Label6.Text = "年"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'cmb_completion_day
        '
        Me.cmb_completion_day.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmb_completion_day.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cmb_completion_day.Items.AddRange(New Object() {"01", "02", "03", "04", "05", "06", "07", "08", "09", "10", "11", "12", "13", "14", "15", "16", "17", "18", "19", "20", "21", "22", "23", "24", "25", "26", "27", "28", "29", "30", "31"})
        Me.cmb_completion_day.Location = New System.Drawing.Point(279, 118)
        Me.cmb_completion_day.Name = "cmb_completion_day"
        Me.cmb_completion_day.Size = New System.Drawing.Size(39, 24)
        Me.cmb_completion_day.TabIndex = 10
        '
        'cmb_completion_month
        '
        Me.cmb_completion_month.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmb_completion_month.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cmb_completion_month.Items.AddRange(New Object() {"01", "02", "03", "04", "05", "06", "07", "08", "09", "10", "11", "12"})
        Me.cmb_completion_month.Location = New System.Drawing.Point(211, 118)
        Me.cmb_completion_month.Name = "cmb_completion_month"
        Me.cmb_completion_month.Size = New System.Drawing.Size(45, 24)
        Me.cmb_completion_month.TabIndex = 9
        '
        'cmb_completion_year
        '
        Me.cmb_completion_year.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmb_completion_year.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cmb_completion_year.Items.AddRange(New Object() {"1900", "1901", "1902", "1903", "1904", "1905", "1906", "1907", "1908", "1909", "1910", "1911", "1912", "1913", "1914", "1915", "1916", "1917", "1918", "1919", "1920", "1921", "1922", "1923", "1924", "1925", "1926", "1927", "1928", "1929", "1930", "1931", "1932", "1933", "1934", "1935", "1936", "1937", "1938", "1939", "1940", "1941", "1942", "1943", "1944", "1945", "1946", "1947", "1948", "1949", "1950", "1951", "1952", "1953", "1954", "1955", "1956", "1957", "1958", "1959", "1960", "1961", "1962", "1963", "1964", "1965", "1966", "1967", "1968", "1969", "1970", "1971", "1972", "1973", "1974", "1975", "1976", "1977", "1978", "1979", "1980", "1981", "1982", "1983", "1984", "1985", "1986", "1987", "1988", "1989", "1990", "1991", "1992", "1993", "1994", "1995", "1996", "1997", "1998", "1999", "2000", "2001", "2002", "2003", "2004", "2005", "2006", "2007"})
        Me.cmb_completion_year.Location = New System.Drawing.Point(125, 118)
        Me.cmb_completion_year.Name = "cmb_completion_year"
        Me.cmb_completion_year.Size = New System.Drawing.Size(63, 24)
        Me.cmb_completion_year.TabIndex = 8
        '
        'txt_memo
        '
        Me.txt_memo.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt_memo.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txt_memo.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.txt_memo.Location = New System.Drawing.Point(125, 232)
        Me.txt_memo.MaxLength = 200
        Me.txt_memo.Multiline = True
        Me.txt_memo.Name = "txt_memo"
        Me.txt_memo.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txt_memo.Size = New System.Drawing.Size(278, 109)
        Me.txt_memo.TabIndex = 15
        '
        'btn_regist
        '
        Me.btn_regist.BackColor = System.Drawing.Color.Gainsboro
        Me.btn_regist.Location = New System.Drawing.Point(63, 363)
        Me.btn_regist.Name = "btn_regist"
        Me.btn_regist.Size = New System.Drawing.Size(124, 33)
        Me.btn_regist.TabIndex = 16
        Me.btn_regist.Text = "登録"
        Me.btn_regist.UseVisualStyleBackColor = False
        '
        'btn_cancel
        '
        Me.btn_cancel.BackColor = System.Drawing.Color.Gainsboro
        Me.btn_cancel.Location = New System.Drawing.Point(235, 363)
        Me.btn_cancel.Name = "btn_cancel"
        Me.btn_cancel.Size = New System.Drawing.Size(124, 33)
        Me.btn_cancel.TabIndex = 17
        Me.btn_cancel.Text = "キャンセル"
        Me.btn_cancel.UseVisualStyleBackColor = False
        '
        'txt_gross_margin_rate
        '
        Me.txt_gross_margin_rate.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt_gross_margin_rate.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txt_gross_margin_rate.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txt_gross_margin_rate.LmitType = SybeRio.LimitTextBox.num_LmitType.NUMERIC
        Me.txt_gross_margin_rate.Location = New System.Drawing.Point(125, 210)
        Me.txt_gross_margin_rate.MaxLength = 10
        Me.txt_gross_margin_rate.Name = "txt_gross_margin_rate"
        Me.txt_gross_margin_rate.ReadOnly = True
        Me.txt_gross_margin_rate.Size = New System.Drawing.Size(131, 23)
        Me.txt_gross_margin_rate.TabIndex = 14
        Me.txt_gross_margin_rate.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txt_gross_margin
        '
        Me.txt_gross_margin.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt_gross_margin.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txt_gross_margin.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txt_gross_margin.LmitType = SybeRio.LimitTextBox.num_LmitType.NUMERIC
        Me.txt_gross_margin.Location = New System.Drawing.Point(125, 187)
        Me.txt_gross_margin.MaxLength = 10
        Me.txt_gross_margin.Name = "txt_gross_margin"
        Me.txt_gross_margin.ReadOnly = True
        Me.txt_gross_margin.Size = New System.Drawing.Size(131, 23)
        Me.txt_gross_margin.TabIndex = 13
        Me.txt_gross_margin.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txt_cost
        '
        Me.txt_cost.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt_cost.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txt_cost.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txt_cost.LmitType = SybeRio.LimitTextBox.num_LmitType.NUMERIC
        Me.txt_cost.Location = New System.Drawing.Point(125, 164)
        Me.txt_cost.MaxLength = 8
        Me.txt_cost.Name = "txt_cost"
        Me.txt_cost.Size = New System.Drawing.Size(131, 23)
        Me.txt_cost.TabIndex = 12
        Me.txt_cost.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txt_estimate_money
        '
        Me.txt_estimate_money.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt_estimate_money.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txt_estimate_money.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txt_estimate_money.LmitType = SybeRio.LimitTextBox.num_LmitType.NUMERIC
        Me.txt_estimate_money.Location = New System.Drawing.Point(125, 141)
        Me.txt_estimate_money.MaxLength = 8
        Me.txt_estimate_money.Name = "txt_estimate_money"
        Me.txt_estimate_money.Size = New System.Drawing.Size(131, 23)
        Me.txt_estimate_money.TabIndex = 11
        Me.txt_estimate_money.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label7
        '
        Me.Label7.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label7.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label7.ForeColor = System.Drawing.Color.Blue
        Me.Label7.Location = New System.Drawing.Point(27, 26)
        Me.Label7.Name = "Label7"
        Me.Label7.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label7.Size = New System.Drawing.Size(98, 23)
        Me.Label7.TabIndex = 253
        Me.Label7.Text = "工事名"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txt_construction_name
        '
        Me.txt_construction_name.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt_construction_name.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txt_construction_name.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.txt_construction_name.Location = New System.Drawing.Point(125, 26)
        Me.txt_construction_name.MaxLength = 50
        Me.txt_construction_name.Name = "txt_construction_name"
        Me.txt_construction_name.Size = New System.Drawing.Size(278, 23)
        Me.txt_construction_name.TabIndex = 0
        '
        'frm_estimate
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(425, 408)
        Me.Controls.Add(Me.txt_construction_name)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.txt_gross_margin_rate)
        Me.Controls.Add(Me.txt_gross_margin)
        Me.Controls.Add(Me.txt_cost)
        Me.Controls.Add(Me.txt_estimate_money)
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
        Me.Controls.Add(Me.cmb_estimate_day)
        Me.Controls.Add(Me.cmb_estimate_month)
        Me.Controls.Add(Me.cmb_estimate_year)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.lbl_birthday)
        Me.Controls.Add(Me.Label45)
        Me.Controls.Add(Me.Label46)
        Me.Controls.Add(Me.Label47)
        Me.Controls.Add(Me.cmb_order_day)
        Me.Controls.Add(Me.cmb_order_month)
        Me.Controls.Add(Me.cmb_order_year)
        Me.Controls.Add(Me.cmb_estimator)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frm_estimate"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "見積情報登録"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents cmb_estimator As System.Windows.Forms.ComboBox
    Friend WithEvents Label45 As System.Windows.Forms.Label
    Friend WithEvents Label46 As System.Windows.Forms.Label
    Friend WithEvents Label47 As System.Windows.Forms.Label
    Friend WithEvents cmb_order_day As System.Windows.Forms.ComboBox
    Friend WithEvents cmb_order_month As System.Windows.Forms.ComboBox
    Friend WithEvents cmb_order_year As System.Windows.Forms.ComboBox
    Friend WithEvents lbl_birthday As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents cmb_estimate_day As System.Windows.Forms.ComboBox
    Friend WithEvents cmb_estimate_month As System.Windows.Forms.ComboBox
    Friend WithEvents cmb_estimate_year As System.Windows.Forms.ComboBox
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents cmb_completion_day As System.Windows.Forms.ComboBox
    Friend WithEvents cmb_completion_month As System.Windows.Forms.ComboBox
    Friend WithEvents cmb_completion_year As System.Windows.Forms.ComboBox
    Friend WithEvents txt_memo As System.Windows.Forms.TextBox
    Friend WithEvents btn_regist As System.Windows.Forms.Button
    Friend WithEvents btn_cancel As System.Windows.Forms.Button
    Friend WithEvents txt_estimate_money As SybeRio.LimitTextBox
    Friend WithEvents txt_cost As SybeRio.LimitTextBox
    Friend WithEvents txt_gross_margin As SybeRio.LimitTextBox
    Friend WithEvents txt_gross_margin_rate As SybeRio.LimitTextBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents txt_construction_name As System.Windows.Forms.TextBox
End Class
