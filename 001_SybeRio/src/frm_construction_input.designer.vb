<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frm_construction_input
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
        Me.lbl_name = New System.Windows.Forms.Label
        Me.txt_construction_name = New System.Windows.Forms.TextBox
        Me.lbl_uke_date = New System.Windows.Forms.Label
        Me.Label12 = New System.Windows.Forms.Label
        Me.Label11 = New System.Windows.Forms.Label
        Me.Label10 = New System.Windows.Forms.Label
        Me.cmb_est_day = New System.Windows.Forms.ComboBox
        Me.cmb_est_month = New System.Windows.Forms.ComboBox
        Me.cmb_est_year = New System.Windows.Forms.ComboBox
        Me.lbl_mitsu_cost = New System.Windows.Forms.Label
        Me.lbl_keiyaku_cost = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.Label5 = New System.Windows.Forms.Label
        Me.Label6 = New System.Windows.Forms.Label
        Me.cmb_kei_day = New System.Windows.Forms.ComboBox
        Me.cmb_kei_month = New System.Windows.Forms.ComboBox
        Me.cmb_kei_year = New System.Windows.Forms.ComboBox
        Me.lbl_kei_date = New System.Windows.Forms.Label
        Me.cmb_status = New System.Windows.Forms.ComboBox
        Me.Label8 = New System.Windows.Forms.Label
        Me.btn_cancel = New System.Windows.Forms.Button
        Me.btn_regist = New System.Windows.Forms.Button
        Me.Label9 = New System.Windows.Forms.Label
        Me.lbl_keiyaku_genka = New System.Windows.Forms.Label
        Me.txt_gross_margin_money = New System.Windows.Forms.Label
        Me.txt_gross_margin_rate = New System.Windows.Forms.Label
        Me.txt_cost = New SybeRio.LimitTextBox
        Me.txt_order_money = New SybeRio.LimitTextBox
        Me.txt_mitsu_cost = New SybeRio.LimitTextBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.cmb_delivery_day = New System.Windows.Forms.ComboBox
        Me.cmb_delivery_month = New System.Windows.Forms.ComboBox
        Me.cmb_delivery_year = New System.Windows.Forms.ComboBox
        Me.Label7 = New System.Windows.Forms.Label
        Me.SuspendLayout()
        '
        'lbl_name
        '
        Me.lbl_name.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_name.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lbl_name.ForeColor = System.Drawing.Color.Blue
        Me.lbl_name.Location = New System.Drawing.Point(12, 59)
        Me.lbl_name.Name = "lbl_name"
        Me.lbl_name.Size = New System.Drawing.Size(114, 23)
        Me.lbl_name.TabIndex = 116
        Me.lbl_name.Text = "工事名"
        Me.lbl_name.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txt_construction_name
        '
        Me.txt_construction_name.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt_construction_name.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txt_construction_name.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.txt_construction_name.Location = New System.Drawing.Point(126, 59)
        Me.txt_construction_name.MaxLength = 50
        Me.txt_construction_name.Name = "txt_construction_name"
        Me.txt_construction_name.Size = New System.Drawing.Size(360, 23)
        Me.txt_construction_name.TabIndex = 1
        '
        'lbl_uke_date
        '
        Me.lbl_uke_date.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_uke_date.Location = New System.Drawing.Point(12, 82)
        Me.lbl_uke_date.Name = "lbl_uke_date"
        Me.lbl_uke_date.Size = New System.Drawing.Size(114, 23)
        Me.lbl_uke_date.TabIndex = 130
        Me.lbl_uke_date.Text = "見積日"
        Me.lbl_uke_date.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label12
        '
        Me.Label12.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label12.Location = New System.Drawing.Point(320, 82)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(22, 23)
        Me.Label12.TabIndex = 184
        Me.Label12.Text = "日"
        Me.Label12.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label11
        '
        Me.Label11.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label11.Location = New System.Drawing.Point(258, 82)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(22, 23)
        Me.Label11.TabIndex = 183
        Me.Label11.Text = "月"
        Me.Label11.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label10
        '
        Me.Label10.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label10.Location = New System.Drawing.Point(190, 82)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(22, 23)
        Me.Label10.TabIndex = 182
        Me.Label10.Text = "年"
        Me.Label10.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'cmb_est_day
        '
        Me.cmb_est_day.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmb_est_day.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cmb_est_day.Items.AddRange(New Object() {"01", "02", "03", "04", "05", "06", "07", "08", "09", "10", "11", "12", "13", "14", "15", "16", "17", "18", "19", "20", "21", "22", "23", "24", "25", "26", "27", "28", "29", "30", "31"})
        Me.cmb_est_day.Location = New System.Drawing.Point(280, 82)
        Me.cmb_est_day.Name = "cmb_est_day"
        Me.cmb_est_day.Size = New System.Drawing.Size(39, 24)
        Me.cmb_est_day.TabIndex = 4
        '
        'cmb_est_month
        '
        Me.cmb_est_month.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmb_est_month.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cmb_est_month.Items.AddRange(New Object() {"01", "02", "03", "04", "05", "06", "07", "08", "09", "10", "11", "12"})
        Me.cmb_est_month.Location = New System.Drawing.Point(212, 82)
        Me.cmb_est_month.Name = "cmb_est_month"
        Me.cmb_est_month.Size = New System.Drawing.Size(45, 24)
        Me.cmb_est_month.TabIndex = 3
        '
        'cmb_est_year
        '
        Me.cmb_est_year.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmb_est_year.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cmb_est_year.Items.AddRange(New Object() {"1900", "1901", "1902", "1903", "1904", "1905", "1906", "1907", "1908", "1909", "1910", "1911", "1912", "1913", "1914", "1915", "1916", "1917", "1918", "1919", "1920", "1921", "1922", "1923", "1924", "1925", "1926", "1927", "1928", "1929", "1930", "1931", "1932", "1933", "1934", "1935", "1936", "1937", "1938", "1939", "1940", "1941", "1942", "1943", "1944", "1945", "1946", "1947", "1948", "1949", "1950", "1951", "1952", "1953", "1954", "1955", "1956", "1957", "1958", "1959", "1960", "1961", "1962", "1963", "1964", "1965", "1966", "1967", "1968", "1969", "1970", "1971", "1972", "1973", "1974", "1975", "1976", "1977", "1978", "1979", "1980", "1981", "1982", "1983", "1984", "1985", "1986", "1987", "1988", "1989", "1990", "1991", "1992", "1993", "1994", "1995", "1996", "1997", "1998", "1999", "2000", "2001", "2002", "2003", "2004", "2005", "2006", "2007"})
        Me.cmb_est_year.Location = New System.Drawing.Point(126, 82)
        Me.cmb_est_year.Name = "cmb_est_year"
        Me.cmb_est_year.Size = New System.Drawing.Size(63, 24)
        Me.cmb_est_year.TabIndex = 2
        '
        'lbl_mitsu_cost
        '
        Me.lbl_mitsu_cost.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_mitsu_cost.Location = New System.Drawing.Point(12, 105)
        Me.lbl_mitsu_cost.Name = "lbl_mitsu_cost"
        Me.lbl_mitsu_cost.Size = New System.Drawing.Size(114, 23)
        Me.lbl_mitsu_cost.TabIndex = 189
        Me.lbl_mitsu_cost.Text = "見積金額"
        Me.lbl_mitsu_cost.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_keiyaku_cost
        '
        Me.lbl_keiyaku_cost.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_keiyaku_cost.Location = New System.Drawing.Point(12, 176)
        Me.lbl_keiyaku_cost.Name = "lbl_keiyaku_cost"
        Me.lbl_keiyaku_cost.Size = New System.Drawing.Size(114, 23)
        Me.lbl_keiyaku_cost.TabIndex = 194
        Me.lbl_keiyaku_cost.Text = "契約（受注）金額"
        Me.lbl_keiyaku_cost.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label4
        '
        Me.Label4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label4.Location = New System.Drawing.Point(320, 152)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(22, 23)
        Me.Label4.TabIndex = 202
        Me.Label4.Text = "日"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label5
        '
        Me.Label5.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label5.Location = New System.Drawing.Point(258, 152)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(22, 23)
        Me.Label5.TabIndex = 201
        Me.Label5.Text = "月"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label6
        '
        Me.Label6.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label6.Location = New System.Drawing.Point(190, 152)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(22, 23)
        Me.Label6.TabIndex = 200
        Me.Label6.Text = "年"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'cmb_kei_day
        '
        Me.cmb_kei_day.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmb_kei_day.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cmb_kei_day.Items.AddRange(New Object() {"01", "02", "03", "04", "05", "06", "07", "08", "09", "10", "11", "12", "13", "14", "15", "16", "17", "18", "19", "20", "21", "22", "23", "24", "25", "26", "27", "28", "29", "30", "31"})
        Me.cmb_kei_day.Location = New System.Drawing.Point(280, 152)
        Me.cmb_kei_day.Name = "cmb_kei_day"
        Me.cmb_kei_day.Size = New System.Drawing.Size(39, 24)
        Me.cmb_kei_day.TabIndex = 9
        '
        'cmb_kei_month
        '
        Me.cmb_kei_month.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmb_kei_month.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cmb_kei_month.Items.AddRange(New Object() {"01", "02", "03", "04", "05", "06", "07", "08", "09", "10", "11", "12"})
        Me.cmb_kei_month.Location = New System.Drawing.Point(212, 152)
        Me.cmb_kei_month.Name = "cmb_kei_month"
        Me.cmb_kei_month.Size = New System.Drawing.Size(45, 24)
        Me.cmb_kei_month.TabIndex = 8
        '
        'cmb_kei_year
        '
        Me.cmb_kei_year.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmb_kei_year.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cmb_kei_year.Items.AddRange(New Object() {"1900", "1901", "1902", "1903", "1904", "1905", "1906", "1907", "1908", "1909", "1910", "1911", "1912", "1913", "1914", "1915", "1916", "1917", "1918", "1919", "1920", "1921", "1922", "1923", "1924", "1925", "1926", "1927", "1928", "1929", "1930", "1931", "1932", "1933", "1934", "1935", "1936", "1937", "1938", "1939", "1940", "1941", "1942", "1943", "1944", "1945", "1946", "1947", "1948", "1949", "1950", "1951", "1952", "1953", "1954", "1955", "1956", "1957", "1958", "1959", "1960", "1961", "1962", "1963", "1964", "1965", "1966", "1967", "1968", "1969", "1970", "1971", "1972", "1973", "1974", "1975", "1976", "1977", "1978", "1979", "1980", "1981", "1982", "1983", "1984", "1985", "1986", "1987", "1988", "1989", "1990", "1991", "1992", "1993", "1994", "1995", "1996", "1997", "1998", "1999", "2000", "2001", "2002", "2003", "2004", "2005", "2006", "2007"})
        Me.cmb_kei_year.Location = New System.Drawing.Point(126, 152)
        Me.cmb_kei_year.Name = "cmb_kei_year"
        Me.cmb_kei_year.Size = New System.Drawing.Size(63, 24)
        Me.cmb_kei_year.TabIndex = 7
        '
        'lbl_kei_date
        '
        Me.lbl_kei_date.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_kei_date.Location = New System.Drawing.Point(12, 153)
        Me.lbl_kei_date.Name = "lbl_kei_date"
        Me.lbl_kei_date.Size = New System.Drawing.Size(114, 23)
        Me.lbl_kei_date.TabIndex = 196
        Me.lbl_kei_date.Text = "契約日"
        Me.lbl_kei_date.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'cmb_status
        '
        Me.cmb_status.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmb_status.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cmb_status.Items.AddRange(New Object() {"折衝中", "受注", "引渡し", "逸注", "中止", "延期"})
        Me.cmb_status.Location = New System.Drawing.Point(126, 129)
        Me.cmb_status.Name = "cmb_status"
        Me.cmb_status.Size = New System.Drawing.Size(114, 24)
        Me.cmb_status.TabIndex = 6
        '
        'Label8
        '
        Me.Label8.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label8.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label8.ForeColor = System.Drawing.Color.Blue
        Me.Label8.Location = New System.Drawing.Point(12, 129)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(114, 23)
        Me.Label8.TabIndex = 205
        Me.Label8.Text = "ステータス"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'btn_cancel
        '
        Me.btn_cancel.BackColor = System.Drawing.Color.Gainsboro
        Me.btn_cancel.Location = New System.Drawing.Point(252, 265)
        Me.btn_cancel.Name = "btn_cancel"
        Me.btn_cancel.Size = New System.Drawing.Size(124, 33)
        Me.btn_cancel.TabIndex = 13
        Me.btn_cancel.Text = "キャンセル"
        Me.btn_cancel.UseVisualStyleBackColor = False
        '
        'btn_regist
        '
        Me.btn_regist.BackColor = System.Drawing.Color.Gainsboro
        Me.btn_regist.Location = New System.Drawing.Point(98, 265)
        Me.btn_regist.Name = "btn_regist"
        Me.btn_regist.Size = New System.Drawing.Size(124, 33)
        Me.btn_regist.TabIndex = 12
        Me.btn_regist.Text = "登録"
        Me.btn_regist.UseVisualStyleBackColor = False
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Font = New System.Drawing.Font("MS UI Gothic", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label9.Location = New System.Drawing.Point(8, 19)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(160, 21)
        Me.Label9.TabIndex = 208
        Me.Label9.Text = "工事情報の登録"
        '
        'lbl_keiyaku_genka
        '
        Me.lbl_keiyaku_genka.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_keiyaku_genka.Location = New System.Drawing.Point(12, 199)
        Me.lbl_keiyaku_genka.Name = "lbl_keiyaku_genka"
        Me.lbl_keiyaku_genka.Size = New System.Drawing.Size(114, 23)
        Me.lbl_keiyaku_genka.TabIndex = 209
        Me.lbl_keiyaku_genka.Text = "原価"
        Me.lbl_keiyaku_genka.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txt_gross_margin_money
        '
        Me.txt_gross_margin_money.AutoSize = True
        Me.txt_gross_margin_money.Location = New System.Drawing.Point(347, 187)
        Me.txt_gross_margin_money.Name = "txt_gross_margin_money"
        Me.txt_gross_margin_money.Size = New System.Drawing.Size(126, 12)
        Me.txt_gross_margin_money.TabIndex = 211
        Me.txt_gross_margin_money.Text = "txt_gross_margin_money"
        Me.txt_gross_margin_money.Visible = False
        '
        'txt_gross_margin_rate
        '
        Me.txt_gross_margin_rate.AutoSize = True
        Me.txt_gross_margin_rate.Location = New System.Drawing.Point(347, 204)
        Me.txt_gross_margin_rate.Name = "txt_gross_margin_rate"
        Me.txt_gross_margin_rate.Size = New System.Drawing.Size(113, 12)
        Me.txt_gross_margin_rate.TabIndex = 212
        Me.txt_gross_margin_rate.Text = "txt_gross_margin_rate"
        Me.txt_gross_margin_rate.Visible = False
        '
        'txt_cost
        '
        Me.txt_cost.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt_cost.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txt_cost.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txt_cost.LmitType = SybeRio.LimitTextBox.num_LmitType.NUMERIC
        Me.txt_cost.Location = New System.Drawing.Point(126, 199)
        Me.txt_cost.MaxLength = 8
        Me.txt_cost.Name = "txt_cost"
        Me.txt_cost.Size = New System.Drawing.Size(131, 23)
        Me.txt_cost.TabIndex = 11
        Me.txt_cost.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txt_order_money
        '
        Me.txt_order_money.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt_order_money.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txt_order_money.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txt_order_money.LmitType = SybeRio.LimitTextBox.num_LmitType.NUMERIC
        Me.txt_order_money.Location = New System.Drawing.Point(126, 176)
        Me.txt_order_money.MaxLength = 8
        Me.txt_order_money.Name = "txt_order_money"
        Me.txt_order_money.Size = New System.Drawing.Size(131, 23)
        Me.txt_order_money.TabIndex = 10
        Me.txt_order_money.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txt_mitsu_cost
        '
        Me.txt_mitsu_cost.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt_mitsu_cost.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txt_mitsu_cost.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txt_mitsu_cost.LmitType = SybeRio.LimitTextBox.num_LmitType.NUMERIC
        Me.txt_mitsu_cost.Location = New System.Drawing.Point(126, 105)
        Me.txt_mitsu_cost.MaxLength = 8
        Me.txt_mitsu_cost.Name = "txt_mitsu_cost"
        Me.txt_mitsu_cost.Size = New System.Drawing.Size(131, 23)
        Me.txt_mitsu_cost.TabIndex = 5
        Me.txt_mitsu_cost.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label1
        '
        Me.Label1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label1.Location = New System.Drawing.Point(320, 221)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(22, 23)
        Me.Label1.TabIndex = 219
        Me.Label1.Text = "日"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label2
        '
        Me.Label2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label2.Location = New System.Drawing.Point(258, 221)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(22, 23)
        Me.Label2.TabIndex = 218
        Me.Label2.Text = "月"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label3
        '
        Me.Label3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label3.Location = New System.Drawing.Point(190, 221)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(22, 23)
        Me.Label3.TabIndex = 217
        Me.Label3.Text = "年"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'cmb_delivery_day
        '
        Me.cmb_delivery_day.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmb_delivery_day.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cmb_delivery_day.Items.AddRange(New Object() {"01", "02", "03", "04", "05", "06", "07", "08", "09", "10", "11", "12", "13", "14", "15", "16", "17", "18", "19", "20", "21", "22", "23", "24", "25", "26", "27", "28", "29", "30", "31"})
        Me.cmb_delivery_day.Location = New System.Drawing.Point(280, 221)
        Me.cmb_delivery_day.Name = "cmb_delivery_day"
        Me.cmb_delivery_day.Size = New System.Drawing.Size(39, 24)
        Me.cmb_delivery_day.TabIndex = 215
        '
        'cmb_delivery_month
        '
        Me.cmb_delivery_month.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmb_delivery_month.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cmb_delivery_month.Items.AddRange(New Object() {"01", "02", "03", "04", "05", "06", "07", "08", "09", "10", "11", "12"})
        Me.cmb_delivery_month.Location = New System.Drawing.Point(212, 221)
        Me.cmb_delivery_month.Name = "cmb_delivery_month"
        Me.cmb_delivery_month.Size = New System.Drawing.Size(45, 24)
        Me.cmb_delivery_month.TabIndex = 214
        '
        'cmb_delivery_year
        '
        Me.cmb_delivery_year.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmb_delivery_year.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cmb_delivery_year.Items.AddRange(New Object() {"1900", "1901", "1902", "1903", "1904", "1905", "1906", "1907", "1908", "1909", "1910", "1911", "1912", "1913", "1914", "1915", "1916", "1917", "1918", "1919", "1920", "1921", "1922", "1923", "1924", "1925", "1926", "1927", "1928", "1929", "1930", "1931", "1932", "1933", "1934", "1935", "1936", "1937", "1938", "1939", "1940", "1941", "1942", "1943", "1944", "1945", "1946", "1947", "1948", "1949", "1950", "1951", "1952", "1953", "1954", "1955", "1956", "1957", "1958", "1959", "1960", "1961", "1962", "1963", "1964", "1965", "1966", "1967", "1968", "1969", "1970", "1971", "1972", "1973", "1974", "1975", "1976", "1977", "1978", "1979", "1980", "1981", "1982", "1983", "1984", "1985", "1986", "1987", "1988", "1989", "1990", "1991", "1992", "1993", "1994", "1995", "1996", "1997", "1998", "1999", "2000", "2001", "2002", "2003", "2004", "2005", "2006", "2007"})
        Me.cmb_delivery_year.Location = New System.Drawing.Point(126, 221)
        Me.cmb_delivery_year.Name = "cmb_delivery_year"
        Me.cmb_delivery_year.Size = New System.Drawing.Size(63, 24)
        Me.cmb_delivery_year.TabIndex = 213
        '
        'Label7
        '
        Me.Label7.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label7.Location = New System.Drawing.Point(12, 222)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(114, 23)
        Me.Label7.TabIndex = 216
        Me.Label7.Text = "引渡完了日"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'frm_construction_input
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Inherit
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(200, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(504, 317)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.cmb_delivery_day)
        Me.Controls.Add(Me.cmb_delivery_month)
        Me.Controls.Add(Me.cmb_delivery_year)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.txt_gross_margin_rate)
        Me.Controls.Add(Me.txt_gross_margin_money)
        Me.Controls.Add(Me.txt_cost)
        Me.Controls.Add(Me.lbl_keiyaku_genka)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.btn_cancel)
        Me.Controls.Add(Me.btn_regist)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.cmb_status)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.cmb_kei_day)
        Me.Controls.Add(Me.cmb_kei_month)
        Me.Controls.Add(Me.cmb_kei_year)
        Me.Controls.Add(Me.lbl_kei_date)
        Me.Controls.Add(Me.txt_order_money)
        Me.Controls.Add(Me.lbl_keiyaku_cost)
        Me.Controls.Add(Me.txt_mitsu_cost)
        Me.Controls.Add(Me.lbl_mitsu_cost)
        Me.Controls.Add(Me.Label12)
        Me.Controls.Add(Me.Label11)
        Me.Controls.Add(Me.Label10)
        Me.Controls.Add(Me.cmb_est_day)
        Me.Controls.Add(Me.cmb_est_month)
        Me.Controls.Add(Me.cmb_est_year)
        Me.Controls.Add(Me.lbl_uke_date)
        Me.Controls.Add(Me.txt_construction_name)
        Me.Controls.Add(Me.lbl_name)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frm_construction_input"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "工事情報の登録"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents lbl_name As System.Windows.Forms.Label
    Friend WithEvents txt_construction_name As System.Windows.Forms.TextBox
    Friend WithEvents lbl_uke_date As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents cmb_est_day As System.Windows.Forms.ComboBox
    Friend WithEvents cmb_est_month As System.Windows.Forms.ComboBox
    Friend WithEvents cmb_est_year As System.Windows.Forms.ComboBox
    Friend WithEvents lbl_mitsu_cost As System.Windows.Forms.Label
    Friend WithEvents txt_mitsu_cost As SybeRio.LimitTextBox
    Friend WithEvents lbl_keiyaku_cost As System.Windows.Forms.Label
    Friend WithEvents txt_order_money As SybeRio.LimitTextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents cmb_kei_day As System.Windows.Forms.ComboBox
    Friend WithEvents cmb_kei_month As System.Windows.Forms.ComboBox
    Friend WithEvents cmb_kei_year As System.Windows.Forms.ComboBox
    Friend WithEvents lbl_kei_date As System.Windows.Forms.Label
    Friend WithEvents cmb_status As System.Windows.Forms.ComboBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents btn_cancel As System.Windows.Forms.Button
    Friend WithEvents btn_regist As System.Windows.Forms.Button
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents txt_cost As SybeRio.LimitTextBox
    Friend WithEvents lbl_keiyaku_genka As System.Windows.Forms.Label
    Friend WithEvents txt_gross_margin_money As System.Windows.Forms.Label
    Friend WithEvents txt_gross_margin_rate As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents cmb_delivery_day As System.Windows.Forms.ComboBox
    Friend WithEvents cmb_delivery_month As System.Windows.Forms.ComboBox
    Friend WithEvents cmb_delivery_year As System.Windows.Forms.ComboBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
End Class
