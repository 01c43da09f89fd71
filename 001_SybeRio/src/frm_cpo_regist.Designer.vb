<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frm_cpo_regist
    Inherits System.Windows.Forms.Form

    'フォームがコンポーネントの一覧をクリーンアップするために dispose をオーバーライドします。
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Windows フォーム デザイナに必要です。
    Private components As System.ComponentModel.IContainer

    'メモ: 以下のプロシージャは Windows フォーム デザイナで必要です。
    'Windows フォーム デザイナを使用して変更できます。  
    'コード エディタを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.btn_close = New System.Windows.Forms.Button
        Me.Label4 = New System.Windows.Forms.Label
        Me.btn_cpo_report = New System.Windows.Forms.Button
        Me.Label47 = New System.Windows.Forms.Label
        Me.cmb_year = New System.Windows.Forms.ComboBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label5 = New System.Windows.Forms.Label
        Me.Label6 = New System.Windows.Forms.Label
        Me.Label7 = New System.Windows.Forms.Label
        Me.lblObMoney = New System.Windows.Forms.Label
        Me.Label8 = New System.Windows.Forms.Label
        Me.Label9 = New System.Windows.Forms.Label
        Me.txt_memo = New System.Windows.Forms.TextBox
        Me.txt_ob_money = New SybeRio.LimitTextBox
        Me.txt_new_money = New SybeRio.LimitTextBox
        Me.SuspendLayout()
        '
        'btn_close
        '
        Me.btn_close.BackColor = System.Drawing.Color.Gainsboro
        Me.btn_close.Location = New System.Drawing.Point(83, 175)
        Me.btn_close.Name = "btn_close"
        Me.btn_close.Size = New System.Drawing.Size(123, 33)
        Me.btn_close.TabIndex = 6
        Me.btn_close.Text = "戻る"
        Me.btn_close.UseVisualStyleBackColor = False
        '
        'Label4
        '
        Me.Label4.BackColor = System.Drawing.Color.FromArgb(CType(CType(239, Byte), Integer), CType(CType(148, Byte), Integer), CType(CType(229, Byte), Integer))
        Me.Label4.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 18.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label4.ForeColor = System.Drawing.Color.White
        Me.Label4.Location = New System.Drawing.Point(12, 9)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(475, 34)
        Me.Label4.TabIndex = 102
        Me.Label4.Text = "販促費の入力"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'btn_cpo_report
        '
        Me.btn_cpo_report.BackColor = System.Drawing.Color.Gainsboro
        Me.btn_cpo_report.Location = New System.Drawing.Point(281, 175)
        Me.btn_cpo_report.Name = "btn_cpo_report"
        Me.btn_cpo_report.Size = New System.Drawing.Size(123, 33)
        Me.btn_cpo_report.TabIndex = 5
        Me.btn_cpo_report.Text = "登録"
        Me.btn_cpo_report.UseVisualStyleBackColor = False
        '
        'Label47
        '
        Me.Label47.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label47.Location = New System.Drawing.Point(21, 66)
        Me.Label47.Name = "Label47"
        Me.Label47.Padding = New System.Windows.Forms.Padding(3)
        Me.Label47.Size = New System.Drawing.Size(97, 31)
        Me.Label47.TabIndex = 267
        Me.Label47.Text = "年度"
        Me.Label47.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'cmb_year
        '
        Me.cmb_year.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmb_year.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cmb_year.Items.AddRange(New Object() {"1900", "1901", "1902", "1903", "1904", "1905", "1906", "1907", "1908", "1909", "1910", "1911", "1912", "1913", "1914", "1915", "1916", "1917", "1918", "1919", "1920", "1921", "1922", "1923", "1924", "1925", "1926", "1927", "1928", "1929", "1930", "1931", "1932", "1933", "1934", "1935", "1936", "1937", "1938", "1939", "1940", "1941", "1942", "1943", "1944", "1945", "1946", "1947", "1948", "1949", "1950", "1951", "1952", "1953", "1954", "1955", "1956", "1957", "1958", "1959", "1960", "1961", "1962", "1963", "1964", "1965", "1966", "1967", "1968", "1969", "1970", "1971", "1972", "1973", "1974", "1975", "1976", "1977", "1978", "1979", "1980", "1981", "1982", "1983", "1984", "1985", "1986", "1987", "1988", "1989", "1990", "1991", "1992", "1993", "1994", "1995", "1996", "1997", "1998", "1999", "2000", "2001", "2002", "2003", "2004", "2005", "2006", "2007"})
        Me.cmb_year.Location = New System.Drawing.Point(124, 69)
        Me.cmb_year.Name = "cmb_year"
        Me.cmb_year.Size = New System.Drawing.Size(99, 24)
        Me.cmb_year.TabIndex = 1
        '
        'Label1
        '
        Me.Label1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label1.Location = New System.Drawing.Point(21, 96)
        Me.Label1.Name = "Label1"
        Me.Label1.Padding = New System.Windows.Forms.Padding(3)
        Me.Label1.Size = New System.Drawing.Size(97, 31)
        Me.Label1.TabIndex = 268
        Me.Label1.Text = "販促内容"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label2
        '
        Me.Label2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label2.Location = New System.Drawing.Point(21, 126)
        Me.Label2.Name = "Label2"
        Me.Label2.Padding = New System.Windows.Forms.Padding(3)
        Me.Label2.Size = New System.Drawing.Size(97, 31)
        Me.Label2.TabIndex = 269
        Me.Label2.Text = "金額"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label3
        '
        Me.Label3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label3.Location = New System.Drawing.Point(117, 66)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(358, 31)
        Me.Label3.TabIndex = 271
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label5
        '
        Me.Label5.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label5.Location = New System.Drawing.Point(117, 96)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(358, 31)
        Me.Label5.TabIndex = 272
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label6
        '
        Me.Label6.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label6.Location = New System.Drawing.Point(117, 126)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(358, 31)
        Me.Label6.TabIndex = 273
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label7
        '
        Me.Label7.Location = New System.Drawing.Point(122, 131)
        Me.Label7.Name = "Label7"
        Me.Label7.Padding = New System.Windows.Forms.Padding(3)
        Me.Label7.Size = New System.Drawing.Size(36, 20)
        Me.Label7.TabIndex = 274
        Me.Label7.Text = "新規"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblObMoney
        '
        Me.lblObMoney.Location = New System.Drawing.Point(313, 131)
        Me.lblObMoney.Name = "lblObMoney"
        Me.lblObMoney.Padding = New System.Windows.Forms.Padding(3)
        Me.lblObMoney.Size = New System.Drawing.Size(29, 20)
        Me.lblObMoney.TabIndex = 277
        Me.lblObMoney.Text = "OB"
        Me.lblObMoney.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label8
        '
        Me.Label8.Location = New System.Drawing.Point(252, 131)
        Me.Label8.Name = "Label8"
        Me.Label8.Padding = New System.Windows.Forms.Padding(3)
        Me.Label8.Size = New System.Drawing.Size(23, 20)
        Me.Label8.TabIndex = 279
        Me.Label8.Text = "円"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label9
        '
        Me.Label9.Location = New System.Drawing.Point(439, 131)
        Me.Label9.Name = "Label9"
        Me.Label9.Padding = New System.Windows.Forms.Padding(3)
        Me.Label9.Size = New System.Drawing.Size(23, 20)
        Me.Label9.TabIndex = 280
        Me.Label9.Text = "円"
        Me.Label9.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txt_memo
        '
        Me.txt_memo.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt_memo.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txt_memo.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.txt_memo.Location = New System.Drawing.Point(124, 100)
        Me.txt_memo.MaxLength = 30
        Me.txt_memo.Name = "txt_memo"
        Me.txt_memo.Size = New System.Drawing.Size(342, 23)
        Me.txt_memo.TabIndex = 2
        '
        'txt_ob_money
        '
        Me.txt_ob_money.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt_ob_money.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txt_ob_money.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txt_ob_money.LmitType = SybeRio.LimitTextBox.num_LmitType.DECIMAL_NUM
        Me.txt_ob_money.Location = New System.Drawing.Point(343, 130)
        Me.txt_ob_money.MaxLength = 9
        Me.txt_ob_money.Name = "txt_ob_money"
        Me.txt_ob_money.Size = New System.Drawing.Size(90, 23)
        Me.txt_ob_money.TabIndex = 4
        Me.txt_ob_money.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txt_new_money
        '
        Me.txt_new_money.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt_new_money.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txt_new_money.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txt_new_money.LmitType = SybeRio.LimitTextBox.num_LmitType.DECIMAL_NUM
        Me.txt_new_money.Location = New System.Drawing.Point(160, 130)
        Me.txt_new_money.MaxLength = 9
        Me.txt_new_money.Name = "txt_new_money"
        Me.txt_new_money.Size = New System.Drawing.Size(90, 23)
        Me.txt_new_money.TabIndex = 3
        Me.txt_new_money.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'frm_cpo_regist
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(500, 220)
        Me.Controls.Add(Me.txt_memo)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.txt_ob_money)
        Me.Controls.Add(Me.lblObMoney)
        Me.Controls.Add(Me.txt_new_money)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.cmb_year)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.Label47)
        Me.Controls.Add(Me.btn_cpo_report)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.btn_close)
        Me.Controls.Add(Me.Label5)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frm_cpo_regist"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "販促費の入力"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents btn_close As System.Windows.Forms.Button
    Friend WithEvents Column1 As System.Windows.Forms.DataGridViewButtonColumn
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents btn_cpo_report As System.Windows.Forms.Button
    Friend WithEvents Label47 As System.Windows.Forms.Label
    Friend WithEvents cmb_year As System.Windows.Forms.ComboBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents txt_new_money As SybeRio.LimitTextBox
    Friend WithEvents txt_ob_money As SybeRio.LimitTextBox
    Friend WithEvents lblObMoney As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents txt_memo As System.Windows.Forms.TextBox
End Class
