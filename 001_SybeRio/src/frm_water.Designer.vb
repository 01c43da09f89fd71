<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frm_water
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

    Friend WithEvents txt_contents As System.Windows.Forms.TextBox
    Friend WithEvents cmb_person As System.Windows.Forms.ComboBox
    Friend WithEvents cmb_div1 As System.Windows.Forms.ComboBox
    Friend WithEvents cmb_div2 As System.Windows.Forms.ComboBox
    Friend WithEvents btn_regist As System.Windows.Forms.Button
    Friend WithEvents btn_cancel As System.Windows.Forms.Button
    Friend WithEvents lbl_div As System.Windows.Forms.Label
    Friend WithEvents lbl_person As System.Windows.Forms.Label
    Friend WithEvents lbl_diagnosis_year As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents cmb_day As System.Windows.Forms.ComboBox
    Friend WithEvents cmb_month As System.Windows.Forms.ComboBox
    Friend WithEvents cmb_year As System.Windows.Forms.ComboBox
    Friend WithEvents lbl_contents As System.Windows.Forms.Label
    '注意: 以下のプロシージャは Windows フォーム デザイナーで必要です。
    'Windows フォーム デザイナーを使用して変更できます。  
    'コード エディターを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.txt_contents = New System.Windows.Forms.TextBox
        Me.lbl_contents = New System.Windows.Forms.Label
        Me.lbl_div = New System.Windows.Forms.Label
        Me.lbl_person = New System.Windows.Forms.Label
        Me.lbl_diagnosis_year = New System.Windows.Forms.Label
        Me.cmb_person = New System.Windows.Forms.ComboBox
        Me.cmb_div1 = New System.Windows.Forms.ComboBox
        Me.cmb_div2 = New System.Windows.Forms.ComboBox
        Me.btn_regist = New System.Windows.Forms.Button
        Me.btn_cancel = New System.Windows.Forms.Button
        Me.Label12 = New System.Windows.Forms.Label
        Me.Label11 = New System.Windows.Forms.Label
        Me.Label10 = New System.Windows.Forms.Label
        Me.cmb_day = New System.Windows.Forms.ComboBox
        Me.cmb_month = New System.Windows.Forms.ComboBox
        Me.cmb_year = New System.Windows.Forms.ComboBox
        Me.SuspendLayout()
        '
        'txt_contents
        '
        Me.txt_contents.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt_contents.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txt_contents.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.txt_contents.Location = New System.Drawing.Point(132, 96)
        Me.txt_contents.MaxLength = 200
        Me.txt_contents.Multiline = True
        Me.txt_contents.Name = "txt_contents"
        Me.txt_contents.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txt_contents.Size = New System.Drawing.Size(294, 80)
        Me.txt_contents.TabIndex = 7
        '
        'lbl_contents
        '
        Me.lbl_contents.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_contents.Location = New System.Drawing.Point(30, 96)
        Me.lbl_contents.Name = "lbl_contents"
        Me.lbl_contents.Size = New System.Drawing.Size(102, 80)
        Me.lbl_contents.TabIndex = 154
        Me.lbl_contents.Text = "内容"
        Me.lbl_contents.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_div
        '
        Me.lbl_div.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_div.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lbl_div.ForeColor = System.Drawing.Color.Blue
        Me.lbl_div.Location = New System.Drawing.Point(30, 72)
        Me.lbl_div.Name = "lbl_div"
        Me.lbl_div.Size = New System.Drawing.Size(102, 24)
        Me.lbl_div.TabIndex = 151
        Me.lbl_div.Text = "診断項目"
        Me.lbl_div.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_person
        '
        Me.lbl_person.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_person.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lbl_person.ForeColor = System.Drawing.Color.Blue
        Me.lbl_person.Location = New System.Drawing.Point(30, 48)
        Me.lbl_person.Name = "lbl_person"
        Me.lbl_person.Size = New System.Drawing.Size(102, 24)
        Me.lbl_person.TabIndex = 150
        Me.lbl_person.Text = "診断担当者"
        Me.lbl_person.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_diagnosis_year
        '
        Me.lbl_diagnosis_year.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_diagnosis_year.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lbl_diagnosis_year.ForeColor = System.Drawing.Color.Blue
        Me.lbl_diagnosis_year.Location = New System.Drawing.Point(30, 24)
        Me.lbl_diagnosis_year.Name = "lbl_diagnosis_year"
        Me.lbl_diagnosis_year.Size = New System.Drawing.Size(102, 24)
        Me.lbl_diagnosis_year.TabIndex = 148
        Me.lbl_diagnosis_year.Text = "診断日"
        Me.lbl_diagnosis_year.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'cmb_person
        '
        Me.cmb_person.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmb_person.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cmb_person.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.cmb_person.Location = New System.Drawing.Point(132, 48)
        Me.cmb_person.Name = "cmb_person"
        Me.cmb_person.Size = New System.Drawing.Size(126, 24)
        Me.cmb_person.TabIndex = 4
        '
        'cmb_div1
        '
        Me.cmb_div1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmb_div1.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cmb_div1.Location = New System.Drawing.Point(132, 72)
        Me.cmb_div1.Name = "cmb_div1"
        Me.cmb_div1.Size = New System.Drawing.Size(126, 24)
        Me.cmb_div1.TabIndex = 5
        '
        'cmb_div2
        '
        Me.cmb_div2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmb_div2.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cmb_div2.Location = New System.Drawing.Point(258, 72)
        Me.cmb_div2.Name = "cmb_div2"
        Me.cmb_div2.Size = New System.Drawing.Size(168, 24)
        Me.cmb_div2.TabIndex = 6
        '
        'btn_regist
        '
        Me.btn_regist.BackColor = System.Drawing.Color.Gainsboro
        Me.btn_regist.Location = New System.Drawing.Point(72, 186)
        Me.btn_regist.Name = "btn_regist"
        Me.btn_regist.Size = New System.Drawing.Size(132, 42)
        Me.btn_regist.TabIndex = 8
        Me.btn_regist.Text = "登録"
        Me.btn_regist.UseVisualStyleBackColor = False
        '
        'btn_cancel
        '
        Me.btn_cancel.BackColor = System.Drawing.Color.Gainsboro
        Me.btn_cancel.Location = New System.Drawing.Point(294, 186)
        Me.btn_cancel.Name = "btn_cancel"
        Me.btn_cancel.Size = New System.Drawing.Size(132, 42)
        Me.btn_cancel.TabIndex = 9
        Me.btn_cancel.Text = "キャンセル"
        Me.btn_cancel.UseVisualStyleBackColor = False
        '
        'Label12
        '
        Me.Label12.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label12.Location = New System.Drawing.Point(326, 24)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(22, 23)
        Me.Label12.TabIndex = 178
        Me.Label12.Text = "日"
        Me.Label12.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label11
        '
        Me.Label11.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label11.Location = New System.Drawing.Point(264, 24)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(22, 23)
        Me.Label11.TabIndex = 177
        Me.Label11.Text = "月"
        Me.Label11.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label10
        '
        Me.Label10.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label10.Location = New System.Drawing.Point(196, 24)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(22, 23)
        Me.Label10.TabIndex = 176
        Me.Label10.Text = "年"
        Me.Label10.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'cmb_day
        '
        Me.cmb_day.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmb_day.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cmb_day.Items.AddRange(New Object() {"01", "02", "03", "04", "05", "06", "07", "08", "09", "10", "11", "12", "13", "14", "15", "16", "17", "18", "19", "20", "21", "22", "23", "24", "25", "26", "27", "28", "29", "30", "31"})
        Me.cmb_day.Location = New System.Drawing.Point(286, 24)
        Me.cmb_day.Name = "cmb_day"
        Me.cmb_day.Size = New System.Drawing.Size(39, 24)
        Me.cmb_day.TabIndex = 3
        '
        'cmb_month
        '
        Me.cmb_month.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmb_month.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cmb_month.Items.AddRange(New Object() {"01", "02", "03", "04", "05", "06", "07", "08", "09", "10", "11", "12"})
        Me.cmb_month.Location = New System.Drawing.Point(218, 24)
        Me.cmb_month.Name = "cmb_month"
        Me.cmb_month.Size = New System.Drawing.Size(45, 24)
        Me.cmb_month.TabIndex = 2
        '
        'cmb_year
        '
        Me.cmb_year.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmb_year.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cmb_year.Items.AddRange(New Object() {"1900", "1901", "1902", "1903", "1904", "1905", "1906", "1907", "1908", "1909", "1910", "1911", "1912", "1913", "1914", "1915", "1916", "1917", "1918", "1919", "1920", "1921", "1922", "1923", "1924", "1925", "1926", "1927", "1928", "1929", "1930", "1931", "1932", "1933", "1934", "1935", "1936", "1937", "1938", "1939", "1940", "1941", "1942", "1943", "1944", "1945", "1946", "1947", "1948", "1949", "1950", "1951", "1952", "1953", "1954", "1955", "1956", "1957", "1958", "1959", "1960", "1961", "1962", "1963", "1964", "1965", "1966", "1967", "1968", "1969", "1970", "1971", "1972", "1973", "1974", "1975", "1976", "1977", "1978", "1979", "1980", "1981", "1982", "1983", "1984", "1985", "1986", "1987", "1988", "1989", "1990", "1991", "1992", "1993", "1994", "1995", "1996", "1997", "1998", "1999", "2000", "2001", "2002", "2003", "2004", "2005", "2006", "2007"})
        Me.cmb_year.Location = New System.Drawing.Point(132, 24)
        Me.cmb_year.Name = "cmb_year"
        Me.cmb_year.Size = New System.Drawing.Size(63, 24)
        Me.cmb_year.TabIndex = 1
        '
        'frm_water
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 12)
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(200, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(492, 243)
        Me.Controls.Add(Me.Label12)
        Me.Controls.Add(Me.Label11)
        Me.Controls.Add(Me.Label10)
        Me.Controls.Add(Me.cmb_day)
        Me.Controls.Add(Me.cmb_month)
        Me.Controls.Add(Me.cmb_year)
        Me.Controls.Add(Me.btn_regist)
        Me.Controls.Add(Me.cmb_div2)
        Me.Controls.Add(Me.cmb_div1)
        Me.Controls.Add(Me.cmb_person)
        Me.Controls.Add(Me.txt_contents)
        Me.Controls.Add(Me.lbl_contents)
        Me.Controls.Add(Me.lbl_div)
        Me.Controls.Add(Me.lbl_person)
        Me.Controls.Add(Me.lbl_diagnosis_year)
        Me.Controls.Add(Me.btn_cancel)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frm_water"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "診断情報登録"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
