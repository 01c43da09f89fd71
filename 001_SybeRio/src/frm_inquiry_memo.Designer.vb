<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frm_inquiry_memo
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
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Me.btn_close = New System.Windows.Forms.Button
        Me.grp_memo = New System.Windows.Forms.GroupBox
        Me.btn_delete = New System.Windows.Forms.Button
        Me.btn_clear = New System.Windows.Forms.Button
        Me.Label4 = New System.Windows.Forms.Label
        Me.btn_edit = New System.Windows.Forms.Button
        Me.Label45 = New System.Windows.Forms.Label
        Me.btn_regist = New System.Windows.Forms.Button
        Me.txt_memo = New System.Windows.Forms.TextBox
        Me.Label46 = New System.Windows.Forms.Label
        Me.txt_action_memo = New System.Windows.Forms.TextBox
        Me.Label10 = New System.Windows.Forms.Label
        Me.Label47 = New System.Windows.Forms.Label
        Me.Label6 = New System.Windows.Forms.Label
        Me.cmb_year = New System.Windows.Forms.ComboBox
        Me.cmb_day = New System.Windows.Forms.ComboBox
        Me.cmb_month = New System.Windows.Forms.ComboBox
        Me.dg_memo = New System.Windows.Forms.DataGridView
        Me.col_date = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.col_memo = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.col_action_memo = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.col_sequence = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.grp_memo.SuspendLayout()
        CType(Me.dg_memo, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'btn_close
        '
        Me.btn_close.BackColor = System.Drawing.Color.Gainsboro
        Me.btn_close.Location = New System.Drawing.Point(278, 505)
        Me.btn_close.Name = "btn_close"
        Me.btn_close.Size = New System.Drawing.Size(112, 40)
        Me.btn_close.TabIndex = 3
        Me.btn_close.Text = "閉じる"
        Me.btn_close.UseVisualStyleBackColor = False
        '
        'grp_memo
        '
        Me.grp_memo.BackColor = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(170, Byte), Integer), CType(CType(150, Byte), Integer))
        Me.grp_memo.Controls.Add(Me.btn_delete)
        Me.grp_memo.Controls.Add(Me.btn_clear)
        Me.grp_memo.Controls.Add(Me.Label4)
        Me.grp_memo.Controls.Add(Me.btn_edit)
        Me.grp_memo.Controls.Add(Me.Label45)
        Me.grp_memo.Controls.Add(Me.btn_regist)
        Me.grp_memo.Controls.Add(Me.txt_memo)
        Me.grp_memo.Controls.Add(Me.Label46)
        Me.grp_memo.Controls.Add(Me.txt_action_memo)
        Me.grp_memo.Controls.Add(Me.Label10)
        Me.grp_memo.Controls.Add(Me.Label47)
        Me.grp_memo.Controls.Add(Me.Label6)
        Me.grp_memo.Controls.Add(Me.cmb_year)
        Me.grp_memo.Controls.Add(Me.cmb_day)
        Me.grp_memo.Controls.Add(Me.cmb_month)
        Me.grp_memo.Location = New System.Drawing.Point(12, 12)
        Me.grp_memo.Name = "grp_memo"
        Me.grp_memo.Size = New System.Drawing.Size(655, 220)
        Me.grp_memo.TabIndex = 1
        Me.grp_memo.TabStop = False
        Me.grp_memo.Text = "メモ登録"
        '
        'btn_delete
        '
        Me.btn_delete.BackColor = System.Drawing.Color.Gainsboro
        Me.btn_delete.Location = New System.Drawing.Point(463, 174)
        Me.btn_delete.Name = "btn_delete"
        Me.btn_delete.Size = New System.Drawing.Size(112, 40)
        Me.btn_delete.TabIndex = 238
        Me.btn_delete.Text = "削除"
        Me.btn_delete.UseVisualStyleBackColor = False
        '
        'btn_clear
        '
        Me.btn_clear.BackColor = System.Drawing.Color.Gainsboro
        Me.btn_clear.Location = New System.Drawing.Point(337, 174)
        Me.btn_clear.Name = "btn_clear"
        Me.btn_clear.Size = New System.Drawing.Size(112, 40)
        Me.btn_clear.TabIndex = 8
        Me.btn_clear.Text = "選択解除"
        Me.btn_clear.UseVisualStyleBackColor = False
        '
        'Label4
        '
        Me.Label4.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label4.Location = New System.Drawing.Point(7, 24)
        Me.Label4.Name = "Label4"
        Me.Label4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label4.Size = New System.Drawing.Size(51, 23)
        Me.Label4.TabIndex = 237
        Me.Label4.Text = "日付："
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'btn_edit
        '
        Me.btn_edit.BackColor = System.Drawing.Color.Gainsboro
        Me.btn_edit.Location = New System.Drawing.Point(211, 174)
        Me.btn_edit.Name = "btn_edit"
        Me.btn_edit.Size = New System.Drawing.Size(112, 40)
        Me.btn_edit.TabIndex = 7
        Me.btn_edit.Text = "修正"
        Me.btn_edit.UseVisualStyleBackColor = False
        '
        'Label45
        '
        Me.Label45.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label45.Location = New System.Drawing.Point(252, 23)
        Me.Label45.Name = "Label45"
        Me.Label45.Size = New System.Drawing.Size(22, 23)
        Me.Label45.TabIndex = 236
        Me.Label45.Text = "日"
        Me.Label45.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'btn_regist
        '
        Me.btn_regist.BackColor = System.Drawing.Color.Gainsboro
        Me.btn_regist.Location = New System.Drawing.Point(85, 174)
        Me.btn_regist.Name = "btn_regist"
        Me.btn_regist.Size = New System.Drawing.Size(112, 40)
        Me.btn_regist.TabIndex = 6
        Me.btn_regist.Text = "追加"
        Me.btn_regist.UseVisualStyleBackColor = False
        '
        'txt_memo
        '
        Me.txt_memo.BackColor = System.Drawing.SystemColors.Window
        Me.txt_memo.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt_memo.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txt_memo.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.txt_memo.Location = New System.Drawing.Point(10, 76)
        Me.txt_memo.MaxLength = 200
        Me.txt_memo.Multiline = True
        Me.txt_memo.Name = "txt_memo"
        Me.txt_memo.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txt_memo.Size = New System.Drawing.Size(307, 92)
        Me.txt_memo.TabIndex = 4
        '
        'Label46
        '
        Me.Label46.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label46.Location = New System.Drawing.Point(190, 23)
        Me.Label46.Name = "Label46"
        Me.Label46.Size = New System.Drawing.Size(22, 23)
        Me.Label46.TabIndex = 235
        Me.Label46.Text = "月"
        Me.Label46.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txt_action_memo
        '
        Me.txt_action_memo.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt_action_memo.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txt_action_memo.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.txt_action_memo.Location = New System.Drawing.Point(342, 76)
        Me.txt_action_memo.MaxLength = 200
        Me.txt_action_memo.Multiline = True
        Me.txt_action_memo.Name = "txt_action_memo"
        Me.txt_action_memo.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txt_action_memo.Size = New System.Drawing.Size(307, 92)
        Me.txt_action_memo.TabIndex = 5
        '
        'Label10
        '
        Me.Label10.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label10.Location = New System.Drawing.Point(7, 50)
        Me.Label10.Name = "Label10"
        Me.Label10.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label10.Size = New System.Drawing.Size(71, 23)
        Me.Label10.TabIndex = 212
        Me.Label10.Text = "商談メモ："
        Me.Label10.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label47
        '
        Me.Label47.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label47.Location = New System.Drawing.Point(122, 23)
        Me.Label47.Name = "Label47"
        Me.Label47.Size = New System.Drawing.Size(22, 23)
        Me.Label47.TabIndex = 234
        Me.Label47.Text = "年"
        Me.Label47.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label6
        '
        Me.Label6.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label6.Location = New System.Drawing.Point(339, 50)
        Me.Label6.Name = "Label6"
        Me.Label6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label6.Size = New System.Drawing.Size(104, 23)
        Me.Label6.TabIndex = 214
        Me.Label6.Text = "次のアクション："
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'cmb_year
        '
        Me.cmb_year.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmb_year.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cmb_year.Items.AddRange(New Object() {"1900", "1901", "1902", "1903", "1904", "1905", "1906", "1907", "1908", "1909", "1910", "1911", "1912", "1913", "1914", "1915", "1916", "1917", "1918", "1919", "1920", "1921", "1922", "1923", "1924", "1925", "1926", "1927", "1928", "1929", "1930", "1931", "1932", "1933", "1934", "1935", "1936", "1937", "1938", "1939", "1940", "1941", "1942", "1943", "1944", "1945", "1946", "1947", "1948", "1949", "1950", "1951", "1952", "1953", "1954", "1955", "1956", "1957", "1958", "1959", "1960", "1961", "1962", "1963", "1964", "1965", "1966", "1967", "1968", "1969", "1970", "1971", "1972", "1973", "1974", "1975", "1976", "1977", "1978", "1979", "1980", "1981", "1982", "1983", "1984", "1985", "1986", "1987", "1988", "1989", "1990", "1991", "1992", "1993", "1994", "1995", "1996", "1997", "1998", "1999", "2000", "2001", _
                "2002", "2003", "2004", "2005", "2006", "2007"})
        Me.cmb_year.Location = New System.Drawing.Point(58, 23)
        Me.cmb_year.Name = "cmb_year"
        Me.cmb_year.Size = New System.Drawing.Size(63, 24)
        Me.cmb_year.TabIndex = 1
        '
        'cmb_day
        '
        Me.cmb_day.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmb_day.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cmb_day.Items.AddRange(New Object() {"01", "02", "03", "04", "05", "06", "07", "08", "09", "10", "11", "12", "13", "14", "15", "16", "17", "18", "19", "20", "21", "22", "23", "24", "25", "26", "27", "28", "29", "30", "31"})
        Me.cmb_day.Location = New System.Drawing.Point(212, 23)
        Me.cmb_day.Name = "cmb_day"
        Me.cmb_day.Size = New System.Drawing.Size(39, 24)
        Me.cmb_day.TabIndex = 3
        '
        'cmb_month
        '
        Me.cmb_month.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmb_month.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cmb_month.Items.AddRange(New Object() {"01", "02", "03", "04", "05", "06", "07", "08", "09", "10", "11", "12"})
        Me.cmb_month.Location = New System.Drawing.Point(144, 23)
        Me.cmb_month.Name = "cmb_month"
        Me.cmb_month.Size = New System.Drawing.Size(45, 24)
        Me.cmb_month.TabIndex = 2
        '
        'dg_memo
        '
        Me.dg_memo.AllowUserToAddRows = False
        Me.dg_memo.AllowUserToDeleteRows = False
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle1.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle1.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        DataGridViewCellStyle1.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle1.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dg_memo.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle1
        Me.dg_memo.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dg_memo.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.col_date, Me.col_memo, Me.col_action_memo, Me.col_sequence})
        Me.dg_memo.Location = New System.Drawing.Point(13, 238)
        Me.dg_memo.Name = "dg_memo"
        Me.dg_memo.ReadOnly = True
        Me.dg_memo.RowHeadersVisible = False
        Me.dg_memo.RowTemplate.Height = 21
        Me.dg_memo.Size = New System.Drawing.Size(654, 257)
        Me.dg_memo.TabIndex = 2
        '
        'col_date
        '
        Me.col_date.DataPropertyName = "INPUT_DATE"
        DataGridViewCellStyle2.BackColor = System.Drawing.Color.White
        DataGridViewCellStyle2.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        DataGridViewCellStyle2.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle2.Format = "d"
        DataGridViewCellStyle2.NullValue = Nothing
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.Color.White
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.Color.Black
        Me.col_date.DefaultCellStyle = DataGridViewCellStyle2
        Me.col_date.HeaderText = "日付"
        Me.col_date.Name = "col_date"
        Me.col_date.ReadOnly = True
        Me.col_date.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        '
        'col_memo
        '
        Me.col_memo.DataPropertyName = "MEMO"
        DataGridViewCellStyle3.BackColor = System.Drawing.Color.White
        DataGridViewCellStyle3.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        DataGridViewCellStyle3.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle3.SelectionBackColor = System.Drawing.Color.White
        DataGridViewCellStyle3.SelectionForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle3.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.col_memo.DefaultCellStyle = DataGridViewCellStyle3
        Me.col_memo.HeaderText = "商談メモ"
        Me.col_memo.Name = "col_memo"
        Me.col_memo.ReadOnly = True
        Me.col_memo.Width = 265
        '
        'col_action_memo
        '
        Me.col_action_memo.DataPropertyName = "NEXT_ACTION"
        DataGridViewCellStyle4.BackColor = System.Drawing.Color.White
        DataGridViewCellStyle4.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        DataGridViewCellStyle4.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle4.SelectionBackColor = System.Drawing.Color.White
        DataGridViewCellStyle4.SelectionForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle4.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.col_action_memo.DefaultCellStyle = DataGridViewCellStyle4
        Me.col_action_memo.HeaderText = "次のアクション"
        Me.col_action_memo.Name = "col_action_memo"
        Me.col_action_memo.ReadOnly = True
        Me.col_action_memo.Width = 265
        '
        'col_sequence
        '
        Me.col_sequence.DataPropertyName = "SEQUENTIAL_NUM"
        Me.col_sequence.HeaderText = "連番"
        Me.col_sequence.Name = "col_sequence"
        Me.col_sequence.ReadOnly = True
        Me.col_sequence.Visible = False
        '
        'frm_inquiry_memo
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(678, 553)
        Me.Controls.Add(Me.dg_memo)
        Me.Controls.Add(Me.grp_memo)
        Me.Controls.Add(Me.btn_close)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frm_inquiry_memo"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "商談メモ"
        Me.grp_memo.ResumeLayout(False)
        Me.grp_memo.PerformLayout()
        CType(Me.dg_memo, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents btn_close As System.Windows.Forms.Button
    Friend WithEvents grp_memo As System.Windows.Forms.GroupBox
    Friend WithEvents txt_memo As System.Windows.Forms.TextBox
    Friend WithEvents txt_action_memo As System.Windows.Forms.TextBox
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents btn_regist As System.Windows.Forms.Button
    Friend WithEvents btn_edit As System.Windows.Forms.Button
    Friend WithEvents Label45 As System.Windows.Forms.Label
    Friend WithEvents Label46 As System.Windows.Forms.Label
    Friend WithEvents Label47 As System.Windows.Forms.Label
    Friend WithEvents cmb_day As System.Windows.Forms.ComboBox
    Friend WithEvents cmb_month As System.Windows.Forms.ComboBox
    Friend WithEvents cmb_year As System.Windows.Forms.ComboBox
    Friend WithEvents dg_memo As System.Windows.Forms.DataGridView
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents btn_clear As System.Windows.Forms.Button
    Friend WithEvents Column1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents col_date As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents col_memo As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents col_action_memo As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents col_sequence As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents btn_delete As System.Windows.Forms.Button
End Class
