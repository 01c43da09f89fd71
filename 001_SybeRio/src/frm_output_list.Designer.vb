<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frm_output_list
    Inherits System.Windows.Forms.Form

    'Form 은 Dispose를 재정의하여 구성 요소 목록을 정리합니다.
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

    'Windows Form 디자이너에 필요합니다.
    Private components As System.ComponentModel.IContainer

    '참고: 다음 프로시저는 Windows Form 디자이너에 필요합니다.
    '수정하려면 Windows Form 디자이너를 사용하십시오.  
    '코드 편집기를 사용하여 수정하지 마십시오.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.Label1 = New System.Windows.Forms.Label
        Me.cb_memo_ari = New System.Windows.Forms.CheckBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.rb_all = New System.Windows.Forms.RadioButton
        Me.Label3 = New System.Windows.Forms.Label
        Me.rb_date = New System.Windows.Forms.RadioButton
        Me.Label4 = New System.Windows.Forms.Label
        Me.Label5 = New System.Windows.Forms.Label
        Me.Label6 = New System.Windows.Forms.Label
        Me.Label7 = New System.Windows.Forms.Label
        Me.cmb_date2_day = New System.Windows.Forms.ComboBox
        Me.cmb_date2_month = New System.Windows.Forms.ComboBox
        Me.cmb_date2_year = New System.Windows.Forms.ComboBox
        Me.Label8 = New System.Windows.Forms.Label
        Me.Label9 = New System.Windows.Forms.Label
        Me.Label10 = New System.Windows.Forms.Label
        Me.cmb_date1_day = New System.Windows.Forms.ComboBox
        Me.cmb_date1_month = New System.Windows.Forms.ComboBox
        Me.cmb_date1_year = New System.Windows.Forms.ComboBox
        Me.Label11 = New System.Windows.Forms.Label
        Me.btn_regist = New System.Windows.Forms.Button
        Me.btn_cancel = New System.Windows.Forms.Button
        Me.SaveFDlg = New System.Windows.Forms.SaveFileDialog
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("MS UI Gothic", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label1.Location = New System.Drawing.Point(12, 9)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(186, 21)
        Me.Label1.TabIndex = 1
        Me.Label1.Text = "帳票出力条件設定"
        '
        'cb_memo_ari
        '
        Me.cb_memo_ari.AutoSize = True
        Me.cb_memo_ari.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cb_memo_ari.Location = New System.Drawing.Point(16, 44)
        Me.cb_memo_ari.Name = "cb_memo_ari"
        Me.cb_memo_ari.Size = New System.Drawing.Size(111, 20)
        Me.cb_memo_ari.TabIndex = 2
        Me.cb_memo_ari.Text = "商談メモあり"
        Me.cb_memo_ari.UseVisualStyleBackColor = True
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(142, 49)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(405, 12)
        Me.Label2.TabIndex = 6
        Me.Label2.Text = "商談メモ出力にチェックを入れると、営業情報に登録されている商談メモも出力します。"
        '
        'rb_all
        '
        Me.rb_all.AutoSize = True
        Me.rb_all.Checked = True
        Me.rb_all.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.rb_all.Location = New System.Drawing.Point(35, 79)
        Me.rb_all.Name = "rb_all"
        Me.rb_all.Size = New System.Drawing.Size(121, 17)
        Me.rb_all.TabIndex = 7
        Me.rb_all.TabStop = True
        Me.rb_all.Text = "すべての商談メモ"
        Me.rb_all.UseVisualStyleBackColor = True
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(172, 82)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(334, 12)
        Me.Label3.TabIndex = 8
        Me.Label3.Text = "検索された営業情報に登録されているすべての商談メモを出力します。"
        '
        'rb_date
        '
        Me.rb_date.AutoSize = True
        Me.rb_date.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.rb_date.Location = New System.Drawing.Point(35, 114)
        Me.rb_date.Name = "rb_date"
        Me.rb_date.Size = New System.Drawing.Size(130, 17)
        Me.rb_date.TabIndex = 9
        Me.rb_date.Text = "商談メモ日付設定"
        Me.rb_date.UseVisualStyleBackColor = True
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(172, 117)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(371, 12)
        Me.Label4.TabIndex = 10
        Me.Label4.Text = "検索された営業情報から、下の日付内に登録した商談メモのみを出力します。"
        '
        'Label5
        '
        Me.Label5.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label5.Location = New System.Drawing.Point(516, 148)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(22, 23)
        Me.Label5.TabIndex = 196
        Me.Label5.Text = "日"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label6
        '
        Me.Label6.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label6.Location = New System.Drawing.Point(454, 148)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(22, 23)
        Me.Label6.TabIndex = 195
        Me.Label6.Text = "月"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label7
        '
        Me.Label7.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label7.Location = New System.Drawing.Point(386, 148)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(22, 23)
        Me.Label7.TabIndex = 193
        Me.Label7.Text = "年"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'cmb_date2_day
        '
        Me.cmb_date2_day.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmb_date2_day.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cmb_date2_day.Items.AddRange(New Object() {"01", "02", "03", "04", "05", "06", "07", "08", "09", "10", "11", "12", "13", "14", "15", "16", "17", "18", "19", "20", "21", "22", "23", "24", "25", "26", "27", "28", "29", "30", "31"})
        Me.cmb_date2_day.Location = New System.Drawing.Point(476, 148)
        Me.cmb_date2_day.Name = "cmb_date2_day"
        Me.cmb_date2_day.Size = New System.Drawing.Size(39, 24)
        Me.cmb_date2_day.TabIndex = 194
        '
        'cmb_date2_month
        '
        Me.cmb_date2_month.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmb_date2_month.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cmb_date2_month.Items.AddRange(New Object() {"01", "02", "03", "04", "05", "06", "07", "08", "09", "10", "11", "12"})
        Me.cmb_date2_month.Location = New System.Drawing.Point(408, 148)
        Me.cmb_date2_month.Name = "cmb_date2_month"
        Me.cmb_date2_month.Size = New System.Drawing.Size(45, 24)
        Me.cmb_date2_month.TabIndex = 192
        '
        'cmb_date2_year
        '
        Me.cmb_date2_year.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmb_date2_year.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cmb_date2_year.Items.AddRange(New Object() {"1900", "1901", "1902", "1903", "1904", "1905", "1906", "1907", "1908", "1909", "1910", "1911", "1912", "1913", "1914", "1915", "1916", "1917", "1918", "1919", "1920", "1921", "1922", "1923", "1924", "1925", "1926", "1927", "1928", "1929", "1930", "1931", "1932", "1933", "1934", "1935", "1936", "1937", "1938", "1939", "1940", "1941", "1942", "1943", "1944", "1945", "1946", "1947", "1948", "1949", "1950", "1951", "1952", "1953", "1954", "1955", "1956", "1957", "1958", "1959", "1960", "1961", "1962", "1963", "1964", "1965", "1966", "1967", "1968", "1969", "1970", "1971", "1972", "1973", "1974", "1975", "1976", "1977", "1978", "1979", "1980", "1981", "1982", "1983", "1984", "1985", "1986", "1987", "1988", "1989", "1990", "1991", "1992", "1993", "1994", "1995", "1996", "1997", "1998", "1999", "2000", "2001", "2002", "2003", "2004", "2005", "2006", "2007"})
        Me.cmb_date2_year.Location = New System.Drawing.Point(322, 148)
        Me.cmb_date2_year.Name = "cmb_date2_year"
        Me.cmb_date2_year.Size = New System.Drawing.Size(63, 24)
        Me.cmb_date2_year.TabIndex = 191
        '
        'Label8
        '
        Me.Label8.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label8.Location = New System.Drawing.Point(247, 148)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(22, 23)
        Me.Label8.TabIndex = 202
        Me.Label8.Text = "日"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label9
        '
        Me.Label9.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label9.Location = New System.Drawing.Point(185, 148)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(22, 23)
        Me.Label9.TabIndex = 201
        Me.Label9.Text = "月"
        Me.Label9.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label10
        '
        Me.Label10.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label10.Location = New System.Drawing.Point(117, 148)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(22, 23)
        Me.Label10.TabIndex = 199
        Me.Label10.Text = "年"
        Me.Label10.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'cmb_date1_day
        '
        Me.cmb_date1_day.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmb_date1_day.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cmb_date1_day.Items.AddRange(New Object() {"01", "02", "03", "04", "05", "06", "07", "08", "09", "10", "11", "12", "13", "14", "15", "16", "17", "18", "19", "20", "21", "22", "23", "24", "25", "26", "27", "28", "29", "30", "31"})
        Me.cmb_date1_day.Location = New System.Drawing.Point(207, 148)
        Me.cmb_date1_day.Name = "cmb_date1_day"
        Me.cmb_date1_day.Size = New System.Drawing.Size(39, 24)
        Me.cmb_date1_day.TabIndex = 200
        '
        'cmb_date1_month
        '
        Me.cmb_date1_month.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmb_date1_month.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cmb_date1_month.Items.AddRange(New Object() {"01", "02", "03", "04", "05", "06", "07", "08", "09", "10", "11", "12"})
        Me.cmb_date1_month.Location = New System.Drawing.Point(139, 148)
        Me.cmb_date1_month.Name = "cmb_date1_month"
        Me.cmb_date1_month.Size = New System.Drawing.Size(45, 24)
        Me.cmb_date1_month.TabIndex = 198
        '
        'cmb_date1_year
        '
        Me.cmb_date1_year.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmb_date1_year.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cmb_date1_year.Items.AddRange(New Object() {"1900", "1901", "1902", "1903", "1904", "1905", "1906", "1907", "1908", "1909", "1910", "1911", "1912", "1913", "1914", "1915", "1916", "1917", "1918", "1919", "1920", "1921", "1922", "1923", "1924", "1925", "1926", "1927", "1928", "1929", "1930", "1931", "1932", "1933", "1934", "1935", "1936", "1937", "1938", "1939", "1940", "1941", "1942", "1943", "1944", "1945", "1946", "1947", "1948", "1949", "1950", "1951", "1952", "1953", "1954", "1955", "1956", "1957", "1958", "1959", "1960", "1961", "1962", "1963", "1964", "1965", "1966", "1967", "1968", "1969", "1970", "1971", "1972", "1973", "1974", "1975", "1976", "1977", "1978", "1979", "1980", "1981", "1982", "1983", "1984", "1985", "1986", "1987", "1988", "1989", "1990", "1991", "1992", "1993", "1994", "1995", "1996", "1997", "1998", "1999", "2000", "2001", "2002", "2003", "2004", "2005", "2006", "2007"})
        Me.cmb_date1_year.Location = New System.Drawing.Point(53, 148)
        Me.cmb_date1_year.Name = "cmb_date1_year"
        Me.cmb_date1_year.Size = New System.Drawing.Size(63, 24)
        Me.cmb_date1_year.TabIndex = 197
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(286, 153)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(17, 12)
        Me.Label11.TabIndex = 203
        Me.Label11.Text = "～"
        '
        'btn_regist
        '
        Me.btn_regist.BackColor = System.Drawing.Color.Gainsboro
        Me.btn_regist.Location = New System.Drawing.Point(140, 194)
        Me.btn_regist.Name = "btn_regist"
        Me.btn_regist.Size = New System.Drawing.Size(117, 34)
        Me.btn_regist.TabIndex = 204
        Me.btn_regist.Text = "帳票を出力する"
        Me.btn_regist.UseVisualStyleBackColor = False
        '
        'btn_cancel
        '
        Me.btn_cancel.BackColor = System.Drawing.Color.Gainsboro
        Me.btn_cancel.Location = New System.Drawing.Point(322, 194)
        Me.btn_cancel.Name = "btn_cancel"
        Me.btn_cancel.Size = New System.Drawing.Size(117, 34)
        Me.btn_cancel.TabIndex = 205
        Me.btn_cancel.Text = "キャンセル"
        Me.btn_cancel.UseVisualStyleBackColor = False
        '
        'SaveFDlg
        '
        Me.SaveFDlg.Filter = "Excel 97-2003ブック(*.xls)|*.xls"
        '
        'frm_output_list
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(592, 251)
        Me.Controls.Add(Me.btn_regist)
        Me.Controls.Add(Me.btn_cancel)
        Me.Controls.Add(Me.Label11)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.Label10)
        Me.Controls.Add(Me.cmb_date1_day)
        Me.Controls.Add(Me.cmb_date1_month)
        Me.Controls.Add(Me.cmb_date1_year)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.cmb_date2_day)
        Me.Controls.Add(Me.cmb_date2_month)
        Me.Controls.Add(Me.cmb_date2_year)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.rb_date)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.rb_all)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.cb_memo_ari)
        Me.Controls.Add(Me.Label1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frm_output_list"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "帳票出力条件設定"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents cb_memo_ari As System.Windows.Forms.CheckBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents rb_all As System.Windows.Forms.RadioButton
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents rb_date As System.Windows.Forms.RadioButton
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents cmb_date2_day As System.Windows.Forms.ComboBox
    Friend WithEvents cmb_date2_month As System.Windows.Forms.ComboBox
    Friend WithEvents cmb_date2_year As System.Windows.Forms.ComboBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents cmb_date1_day As System.Windows.Forms.ComboBox
    Friend WithEvents cmb_date1_month As System.Windows.Forms.ComboBox
    Friend WithEvents cmb_date1_year As System.Windows.Forms.ComboBox
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents btn_regist As System.Windows.Forms.Button
    Friend WithEvents btn_cancel As System.Windows.Forms.Button
    Friend WithEvents SaveFDlg As System.Windows.Forms.SaveFileDialog
End Class
