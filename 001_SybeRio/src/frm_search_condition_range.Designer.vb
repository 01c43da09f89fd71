<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frm_search_condition_range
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
        Me.btn_regist = New System.Windows.Forms.Button
        Me.btn_cancel = New System.Windows.Forms.Button
        Me.pnl_Date = New System.Windows.Forms.Panel
        Me.cmb_Date_Condition2 = New System.Windows.Forms.ComboBox
        Me.cmb_Date_Condition1 = New System.Windows.Forms.ComboBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.cmb_day_2 = New System.Windows.Forms.ComboBox
        Me.cmb_month_2 = New System.Windows.Forms.ComboBox
        Me.cmb_year_2 = New System.Windows.Forms.ComboBox
        Me.lbl_day_1 = New System.Windows.Forms.Label
        Me.lbl_month_1 = New System.Windows.Forms.Label
        Me.lbl_year_1 = New System.Windows.Forms.Label
        Me.cmb_day_1 = New System.Windows.Forms.ComboBox
        Me.cmb_month_1 = New System.Windows.Forms.ComboBox
        Me.cmb_year_1 = New System.Windows.Forms.ComboBox
        Me.lbl_ItemName = New System.Windows.Forms.Label
        Me.pnl_Money = New System.Windows.Forms.Panel
        Me.cmb_Money_Condition2 = New System.Windows.Forms.ComboBox
        Me.cmb_Money_Condition1 = New System.Windows.Forms.ComboBox
        Me.txt_order_money_2 = New SybeRio.LimitTextBox
        Me.txt_order_money_1 = New SybeRio.LimitTextBox
        Me.pnl_Nendo = New System.Windows.Forms.Panel
        Me.cmb_Nendo_Condition2 = New System.Windows.Forms.ComboBox
        Me.cmb_Nendo_Condition1 = New System.Windows.Forms.ComboBox
        Me.Label6 = New System.Windows.Forms.Label
        Me.cmb_nendo_2 = New System.Windows.Forms.ComboBox
        Me.Label9 = New System.Windows.Forms.Label
        Me.cmb_nendo_1 = New System.Windows.Forms.ComboBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label5 = New System.Windows.Forms.Label
        Me.pnl_Date.SuspendLayout()
        Me.pnl_Money.SuspendLayout()
        Me.pnl_Nendo.SuspendLayout()
        Me.SuspendLayout()
        '
        'btn_regist
        '
        Me.btn_regist.BackColor = System.Drawing.Color.Gainsboro
        Me.btn_regist.Location = New System.Drawing.Point(111, 84)
        Me.btn_regist.Name = "btn_regist"
        Me.btn_regist.Size = New System.Drawing.Size(106, 39)
        Me.btn_regist.TabIndex = 4
        Me.btn_regist.Text = "登録"
        Me.btn_regist.UseVisualStyleBackColor = False
        '
        'btn_cancel
        '
        Me.btn_cancel.BackColor = System.Drawing.Color.Gainsboro
        Me.btn_cancel.Location = New System.Drawing.Point(272, 84)
        Me.btn_cancel.Name = "btn_cancel"
        Me.btn_cancel.Size = New System.Drawing.Size(106, 39)
        Me.btn_cancel.TabIndex = 5
        Me.btn_cancel.Text = "キャンセル"
        Me.btn_cancel.UseVisualStyleBackColor = False
        '
        'pnl_Date
        '
        Me.pnl_Date.Controls.Add(Me.cmb_Date_Condition2)
        Me.pnl_Date.Controls.Add(Me.cmb_Date_Condition1)
        Me.pnl_Date.Controls.Add(Me.Label1)
        Me.pnl_Date.Controls.Add(Me.Label3)
        Me.pnl_Date.Controls.Add(Me.Label4)
        Me.pnl_Date.Controls.Add(Me.cmb_day_2)
        Me.pnl_Date.Controls.Add(Me.cmb_month_2)
        Me.pnl_Date.Controls.Add(Me.cmb_year_2)
        Me.pnl_Date.Controls.Add(Me.lbl_day_1)
        Me.pnl_Date.Controls.Add(Me.lbl_month_1)
        Me.pnl_Date.Controls.Add(Me.lbl_year_1)
        Me.pnl_Date.Controls.Add(Me.cmb_day_1)
        Me.pnl_Date.Controls.Add(Me.cmb_month_1)
        Me.pnl_Date.Controls.Add(Me.cmb_year_1)
        Me.pnl_Date.Location = New System.Drawing.Point(155, 21)
        Me.pnl_Date.Name = "pnl_Date"
        Me.pnl_Date.Size = New System.Drawing.Size(278, 57)
        Me.pnl_Date.TabIndex = 1
        '
        'cmb_Date_Condition2
        '
        Me.cmb_Date_Condition2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmb_Date_Condition2.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cmb_Date_Condition2.Items.AddRange(New Object() {"に等しい", "に等しくない", "以前", "以降"})
        Me.cmb_Date_Condition2.Location = New System.Drawing.Point(183, 25)
        Me.cmb_Date_Condition2.Name = "cmb_Date_Condition2"
        Me.cmb_Date_Condition2.Size = New System.Drawing.Size(84, 20)
        Me.cmb_Date_Condition2.TabIndex = 7
        '
        'cmb_Date_Condition1
        '
        Me.cmb_Date_Condition1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmb_Date_Condition1.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cmb_Date_Condition1.Items.AddRange(New Object() {"に等しい", "に等しくない", "以前", "以降"})
        Me.cmb_Date_Condition1.Location = New System.Drawing.Point(183, 3)
        Me.cmb_Date_Condition1.Name = "cmb_Date_Condition1"
        Me.cmb_Date_Condition1.Size = New System.Drawing.Size(84, 20)
        Me.cmb_Date_Condition1.TabIndex = 3
        '
        'Label1
        '
        Me.Label1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label1.Location = New System.Drawing.Point(161, 25)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(16, 20)
        Me.Label1.TabIndex = 212
        Me.Label1.Text = "日"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label3
        '
        Me.Label3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label3.Location = New System.Drawing.Point(108, 25)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(16, 20)
        Me.Label3.TabIndex = 211
        Me.Label3.Text = "月"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label4
        '
        Me.Label4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label4.Location = New System.Drawing.Point(53, 25)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(16, 20)
        Me.Label4.TabIndex = 210
        Me.Label4.Text = "年"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'cmb_day_2
        '
        Me.cmb_day_2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmb_day_2.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cmb_day_2.Items.AddRange(New Object() {"", "01", "02", "03", "04", "05", "06", "07", "08", "09", "10", "11", "12", "13", "14", "15", "16", "17", "18", "19", "20", "21", "22", "23", "24", "25", "26", "27", "28", "29", "30", "31"})
        Me.cmb_day_2.Location = New System.Drawing.Point(125, 25)
        Me.cmb_day_2.Name = "cmb_day_2"
        Me.cmb_day_2.Size = New System.Drawing.Size(35, 20)
        Me.cmb_day_2.TabIndex = 6
        '
        'cmb_month_2
        '
        Me.cmb_month_2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmb_month_2.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cmb_month_2.Items.AddRange(New Object() {"", "01", "02", "03", "04", "05", "06", "07", "08", "09", "10", "11", "12"})
        Me.cmb_month_2.Location = New System.Drawing.Point(69, 25)
        Me.cmb_month_2.Name = "cmb_month_2"
        Me.cmb_month_2.Size = New System.Drawing.Size(38, 20)
        Me.cmb_month_2.TabIndex = 5
        '
        'cmb_year_2
        '
        Me.cmb_year_2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmb_year_2.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cmb_year_2.Items.AddRange(New Object() {"", "1900", "1901", "1902", "1903", "1904", "1905", "1906", "1907", "1908", "1909", "1910", "1911", "1912", "1913", "1914", "1915", "1916", "1917", "1918", "1919", "1920", "1921", "1922", "1923", "1924", "1925", "1926", "1927", "1928", "1929", "1930", "1931", "1932", "1933", "1934", "1935", "1936", "1937", "1938", "1939", "1940", "1941", "1942", "1943", "1944", "1945", "1946", "1947", "1948", "1949", "1950", "1951", "1952", "1953", "1954", "1955", "1956", "1957", "1958", "1959", "1960", "1961", "1962", "1963", "1964", "1965", "1966", "1967", "1968", "1969", "1970", "1971", "1972", "1973", "1974", "1975", "1976", "1977", "1978", "1979", "1980", "1981", "1982", "1983", "1984", "1985", "1986", "1987", "1988", "1989", "1990", "1991", "1992", "1993", "1994", "1995", "1996", "1997", "1998", "1999", "2000", "2001", "2002", "2003", "2004", "2005", "2006", "2007"})
        Me.cmb_year_2.Location = New System.Drawing.Point(2, 25)
        Me.cmb_year_2.Name = "cmb_year_2"
        Me.cmb_year_2.Size = New System.Drawing.Size(51, 20)
        Me.cmb_year_2.TabIndex = 4
        '
        'lbl_day_1
        '
        Me.lbl_day_1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_day_1.Location = New System.Drawing.Point(161, 3)
        Me.lbl_day_1.Name = "lbl_day_1"
        Me.lbl_day_1.Size = New System.Drawing.Size(16, 20)
        Me.lbl_day_1.TabIndex = 204
        Me.lbl_day_1.Text = "日"
        Me.lbl_day_1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_month_1
        '
        Me.lbl_month_1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_month_1.Location = New System.Drawing.Point(108, 3)
        Me.lbl_month_1.Name = "lbl_month_1"
        Me.lbl_month_1.Size = New System.Drawing.Size(16, 20)
        Me.lbl_month_1.TabIndex = 203
        Me.lbl_month_1.Text = "月"
        Me.lbl_month_1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_year_1
        '
        Me.lbl_year_1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_year_1.Location = New System.Drawing.Point(53, 3)
        Me.lbl_year_1.Name = "lbl_year_1"
        Me.lbl_year_1.Size = New System.Drawing.Size(16, 20)
        Me.lbl_year_1.TabIndex = 202
        Me.lbl_year_1.Text = "年"
        Me.lbl_year_1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'cmb_day_1
        '
        Me.cmb_day_1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmb_day_1.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cmb_day_1.Items.AddRange(New Object() {"", "01", "02", "03", "04", "05", "06", "07", "08", "09", "10", "11", "12", "13", "14", "15", "16", "17", "18", "19", "20", "21", "22", "23", "24", "25", "26", "27", "28", "29", "30", "31"})
        Me.cmb_day_1.Location = New System.Drawing.Point(125, 3)
        Me.cmb_day_1.Name = "cmb_day_1"
        Me.cmb_day_1.Size = New System.Drawing.Size(35, 20)
        Me.cmb_day_1.TabIndex = 2
        '
        'cmb_month_1
        '
        Me.cmb_month_1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmb_month_1.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cmb_month_1.Items.AddRange(New Object() {"", "01", "02", "03", "04", "05", "06", "07", "08", "09", "10", "11", "12"})
        Me.cmb_month_1.Location = New System.Drawing.Point(69, 3)
        Me.cmb_month_1.Name = "cmb_month_1"
        Me.cmb_month_1.Size = New System.Drawing.Size(38, 20)
        Me.cmb_month_1.TabIndex = 1
        '
        'cmb_year_1
        '
        Me.cmb_year_1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmb_year_1.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cmb_year_1.Items.AddRange(New Object() {"", "1900", "1901", "1902", "1903", "1904", "1905", "1906", "1907", "1908", "1909", "1910", "1911", "1912", "1913", "1914", "1915", "1916", "1917", "1918", "1919", "1920", "1921", "1922", "1923", "1924", "1925", "1926", "1927", "1928", "1929", "1930", "1931", "1932", "1933", "1934", "1935", "1936", "1937", "1938", "1939", "1940", "1941", "1942", "1943", "1944", "1945", "1946", "1947", "1948", "1949", "1950", "1951", "1952", "1953", "1954", "1955", "1956", "1957", "1958", "1959", "1960", "1961", "1962", "1963", "1964", "1965", "1966", "1967", "1968", "1969", "1970", "1971", "1972", "1973", "1974", "1975", "1976", "1977", "1978", "1979", "1980", "1981", "1982", "1983", "1984", "1985", "1986", "1987", "1988", "1989", "1990", "1991", "1992", "1993", "1994", "1995", "1996", "1997", "1998", "1999", "2000", "2001", "2002", "2003", "2004", "2005", "2006", "2007"})
        Me.cmb_year_1.Location = New System.Drawing.Point(2, 3)
        Me.cmb_year_1.Name = "cmb_year_1"
        Me.cmb_year_1.Size = New System.Drawing.Size(51, 20)
        Me.cmb_year_1.TabIndex = 0
        '
        'lbl_ItemName
        '
        Me.lbl_ItemName.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_ItemName.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lbl_ItemName.ForeColor = System.Drawing.Color.Blue
        Me.lbl_ItemName.Location = New System.Drawing.Point(57, 24)
        Me.lbl_ItemName.Name = "lbl_ItemName"
        Me.lbl_ItemName.Size = New System.Drawing.Size(92, 42)
        Me.lbl_ItemName.TabIndex = 0
        Me.lbl_ItemName.Text = "生年月日"
        Me.lbl_ItemName.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'pnl_Money
        '
        Me.pnl_Money.Controls.Add(Me.Label5)
        Me.pnl_Money.Controls.Add(Me.Label2)
        Me.pnl_Money.Controls.Add(Me.cmb_Money_Condition2)
        Me.pnl_Money.Controls.Add(Me.cmb_Money_Condition1)
        Me.pnl_Money.Controls.Add(Me.txt_order_money_2)
        Me.pnl_Money.Controls.Add(Me.txt_order_money_1)
        Me.pnl_Money.Location = New System.Drawing.Point(155, 21)
        Me.pnl_Money.Name = "pnl_Money"
        Me.pnl_Money.Size = New System.Drawing.Size(323, 51)
        Me.pnl_Money.TabIndex = 2
        '
        'cmb_Money_Condition2
        '
        Me.cmb_Money_Condition2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmb_Money_Condition2.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cmb_Money_Condition2.Items.AddRange(New Object() {"に等しい", "に等しくない", "以前", "以降"})
        Me.cmb_Money_Condition2.Location = New System.Drawing.Point(209, 25)
        Me.cmb_Money_Condition2.Name = "cmb_Money_Condition2"
        Me.cmb_Money_Condition2.Size = New System.Drawing.Size(84, 20)
        Me.cmb_Money_Condition2.TabIndex = 3
        '
        'cmb_Money_Condition1
        '
        Me.cmb_Money_Condition1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmb_Money_Condition1.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cmb_Money_Condition1.Items.AddRange(New Object() {"に等しい", "に等しくない", "以前", "以降"})
        Me.cmb_Money_Condition1.Location = New System.Drawing.Point(209, 3)
        Me.cmb_Money_Condition1.Name = "cmb_Money_Condition1"
        Me.cmb_Money_Condition1.Size = New System.Drawing.Size(84, 20)
        Me.cmb_Money_Condition1.TabIndex = 1
        '
        'txt_order_money_2
        '
        Me.txt_order_money_2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt_order_money_2.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txt_order_money_2.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txt_order_money_2.LmitType = SybeRio.LimitTextBox.num_LmitType.DECIMAL_NUM
        Me.txt_order_money_2.Location = New System.Drawing.Point(2, 25)
        Me.txt_order_money_2.MaxLength = 8
        Me.txt_order_money_2.Name = "txt_order_money_2"
        Me.txt_order_money_2.Size = New System.Drawing.Size(176, 19)
        Me.txt_order_money_2.TabIndex = 2
        Me.txt_order_money_2.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txt_order_money_1
        '
        Me.txt_order_money_1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt_order_money_1.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txt_order_money_1.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txt_order_money_1.LmitType = SybeRio.LimitTextBox.num_LmitType.DECIMAL_NUM
        Me.txt_order_money_1.Location = New System.Drawing.Point(2, 3)
        Me.txt_order_money_1.MaxLength = 8
        Me.txt_order_money_1.Name = "txt_order_money_1"
        Me.txt_order_money_1.Size = New System.Drawing.Size(176, 19)
        Me.txt_order_money_1.TabIndex = 0
        Me.txt_order_money_1.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'pnl_Nendo
        '
        Me.pnl_Nendo.Controls.Add(Me.cmb_Nendo_Condition2)
        Me.pnl_Nendo.Controls.Add(Me.cmb_Nendo_Condition1)
        Me.pnl_Nendo.Controls.Add(Me.Label6)
        Me.pnl_Nendo.Controls.Add(Me.cmb_nendo_2)
        Me.pnl_Nendo.Controls.Add(Me.Label9)
        Me.pnl_Nendo.Controls.Add(Me.cmb_nendo_1)
        Me.pnl_Nendo.Location = New System.Drawing.Point(155, 21)
        Me.pnl_Nendo.Name = "pnl_Nendo"
        Me.pnl_Nendo.Size = New System.Drawing.Size(278, 57)
        Me.pnl_Nendo.TabIndex = 3
        '
        'cmb_Nendo_Condition2
        '
        Me.cmb_Nendo_Condition2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmb_Nendo_Condition2.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cmb_Nendo_Condition2.Items.AddRange(New Object() {"に等しい", "に等しくない", "以前", "以降"})
        Me.cmb_Nendo_Condition2.Location = New System.Drawing.Point(183, 25)
        Me.cmb_Nendo_Condition2.Name = "cmb_Nendo_Condition2"
        Me.cmb_Nendo_Condition2.Size = New System.Drawing.Size(84, 20)
        Me.cmb_Nendo_Condition2.TabIndex = 3
        '
        'cmb_Nendo_Condition1
        '
        Me.cmb_Nendo_Condition1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmb_Nendo_Condition1.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cmb_Nendo_Condition1.Items.AddRange(New Object() {"に等しい", "に等しくない", "以前", "以降"})
        Me.cmb_Nendo_Condition1.Location = New System.Drawing.Point(183, 3)
        Me.cmb_Nendo_Condition1.Name = "cmb_Nendo_Condition1"
        Me.cmb_Nendo_Condition1.Size = New System.Drawing.Size(84, 20)
        Me.cmb_Nendo_Condition1.TabIndex = 1
        '
        'Label6
        '
        Me.Label6.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label6.Location = New System.Drawing.Point(161, 25)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(16, 20)
        Me.Label6.TabIndex = 210
        Me.Label6.Text = "年"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'cmb_nendo_2
        '
        Me.cmb_nendo_2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmb_nendo_2.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cmb_nendo_2.Items.AddRange(New Object() {"", "1900", "1901", "1902", "1903", "1904", "1905", "1906", "1907", "1908", "1909", "1910", "1911", "1912", "1913", "1914", "1915", "1916", "1917", "1918", "1919", "1920", "1921", "1922", "1923", "1924", "1925", "1926", "1927", "1928", "1929", "1930", "1931", "1932", "1933", "1934", "1935", "1936", "1937", "1938", "1939", "1940", "1941", "1942", "1943", "1944", "1945", "1946", "1947", "1948", "1949", "1950", "1951", "1952", "1953", "1954", "1955", "1956", "1957", "1958", "1959", "1960", "1961", "1962", "1963", "1964", "1965", "1966", "1967", "1968", "1969", "1970", "1971", "1972", "1973", "1974", "1975", "1976", "1977", "1978", "1979", "1980", "1981", "1982", "1983", "1984", "1985", "1986", "1987", "1988", "1989", "1990", "1991", "1992", "1993", "1994", "1995", "1996", "1997", "1998", "1999", "2000", "2001", "2002", "2003", "2004", "2005", "2006", "2007"})
        Me.cmb_nendo_2.Location = New System.Drawing.Point(2, 25)
        Me.cmb_nendo_2.Name = "cmb_nendo_2"
        Me.cmb_nendo_2.Size = New System.Drawing.Size(158, 20)
        Me.cmb_nendo_2.TabIndex = 2
        '
        'Label9
        '
        Me.Label9.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label9.Location = New System.Drawing.Point(161, 3)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(16, 20)
        Me.Label9.TabIndex = 202
        Me.Label9.Text = "年"
        Me.Label9.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'cmb_nendo_1
        '
        Me.cmb_nendo_1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmb_nendo_1.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cmb_nendo_1.Items.AddRange(New Object() {"", "1900", "1901", "1902", "1903", "1904", "1905", "1906", "1907", "1908", "1909", "1910", "1911", "1912", "1913", "1914", "1915", "1916", "1917", "1918", "1919", "1920", "1921", "1922", "1923", "1924", "1925", "1926", "1927", "1928", "1929", "1930", "1931", "1932", "1933", "1934", "1935", "1936", "1937", "1938", "1939", "1940", "1941", "1942", "1943", "1944", "1945", "1946", "1947", "1948", "1949", "1950", "1951", "1952", "1953", "1954", "1955", "1956", "1957", "1958", "1959", "1960", "1961", "1962", "1963", "1964", "1965", "1966", "1967", "1968", "1969", "1970", "1971", "1972", "1973", "1974", "1975", "1976", "1977", "1978", "1979", "1980", "1981", "1982", "1983", "1984", "1985", "1986", "1987", "1988", "1989", "1990", "1991", "1992", "1993", "1994", "1995", "1996", "1997", "1998", "1999", "2000", "2001", "2002", "2003", "2004", "2005", "2006", "2007"})
        Me.cmb_nendo_1.Location = New System.Drawing.Point(2, 3)
        Me.cmb_nendo_1.Name = "cmb_nendo_1"
        Me.cmb_nendo_1.Size = New System.Drawing.Size(158, 20)
        Me.cmb_nendo_1.TabIndex = 0
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(184, 3)
        Me.Label2.Name = "Label2"
        Me.Label2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label2.Size = New System.Drawing.Size(22, 19)
        Me.Label2.TabIndex = 286
        Me.Label2.Text = "円"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label5
        '
        Me.Label5.Location = New System.Drawing.Point(184, 25)
        Me.Label5.Name = "Label5"
        Me.Label5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label5.Size = New System.Drawing.Size(22, 19)
        Me.Label5.TabIndex = 287
        Me.Label5.Text = "円"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'frm_search_condition_range
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(200, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(490, 146)
        Me.Controls.Add(Me.pnl_Date)
        Me.Controls.Add(Me.pnl_Money)
        Me.Controls.Add(Me.lbl_ItemName)
        Me.Controls.Add(Me.btn_cancel)
        Me.Controls.Add(Me.btn_regist)
        Me.Controls.Add(Me.pnl_Nendo)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frm_search_condition_range"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "検索条件範囲指定"
        Me.pnl_Date.ResumeLayout(False)
        Me.pnl_Money.ResumeLayout(False)
        Me.pnl_Money.PerformLayout()
        Me.pnl_Nendo.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents btn_regist As System.Windows.Forms.Button
    Friend WithEvents btn_cancel As System.Windows.Forms.Button
    Friend WithEvents pnl_Date As System.Windows.Forms.Panel
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents cmb_day_2 As System.Windows.Forms.ComboBox
    Friend WithEvents cmb_month_2 As System.Windows.Forms.ComboBox
    Friend WithEvents cmb_year_2 As System.Windows.Forms.ComboBox
    Friend WithEvents lbl_day_1 As System.Windows.Forms.Label
    Friend WithEvents lbl_month_1 As System.Windows.Forms.Label
    Friend WithEvents lbl_year_1 As System.Windows.Forms.Label
    Friend WithEvents cmb_day_1 As System.Windows.Forms.ComboBox
    Friend WithEvents cmb_month_1 As System.Windows.Forms.ComboBox
    Friend WithEvents cmb_year_1 As System.Windows.Forms.ComboBox
    Friend WithEvents lbl_ItemName As System.Windows.Forms.Label
    Friend WithEvents pnl_Money As System.Windows.Forms.Panel
    Friend WithEvents txt_order_money_1 As SybeRio.LimitTextBox
    Friend WithEvents txt_order_money_2 As SybeRio.LimitTextBox
    Friend WithEvents pnl_Nendo As System.Windows.Forms.Panel
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents cmb_nendo_2 As System.Windows.Forms.ComboBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents cmb_nendo_1 As System.Windows.Forms.ComboBox
    Friend WithEvents cmb_Date_Condition2 As System.Windows.Forms.ComboBox
    Friend WithEvents cmb_Date_Condition1 As System.Windows.Forms.ComboBox
    Friend WithEvents cmb_Money_Condition2 As System.Windows.Forms.ComboBox
    Friend WithEvents cmb_Money_Condition1 As System.Windows.Forms.ComboBox
    Friend WithEvents cmb_Nendo_Condition2 As System.Windows.Forms.ComboBox
    Friend WithEvents cmb_Nendo_Condition1 As System.Windows.Forms.ComboBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
End Class
