<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frm_analtsis_cpo
    Inherits System.Windows.Forms.Form

    'フォームがコンポーネントの一覧をクリーンアップするために dispose をオーバーライドします。
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Windows フォーム デザイナで必要です。
    Private components As System.ComponentModel.IContainer

    'メモ: 以下のプロシージャは Windows フォーム デザイナで必要です。
    'Windows フォーム デザイナを使用して変更できます。  
    'コード エディタを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle6 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle7 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle8 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Me.btn_close = New System.Windows.Forms.Button
        Me.dg_cpo = New System.Windows.Forms.DataGridView
        Me.Label4 = New System.Windows.Forms.Label
        Me.btn_cpo_report = New System.Windows.Forms.Button
        Me.btn_add_cpo = New System.Windows.Forms.Button
        Me.Label47 = New System.Windows.Forms.Label
        Me.cmb_year = New System.Windows.Forms.ComboBox
        Me.btn_view = New System.Windows.Forms.Button
        Me.Label19 = New System.Windows.Forms.Label
        Me.cmb_month = New System.Windows.Forms.ComboBox
        Me.SaveFDlg = New System.Windows.Forms.SaveFileDialog
        Me.col_edit = New System.Windows.Forms.DataGridViewButtonColumn
        Me.col_delete = New System.Windows.Forms.DataGridViewButtonColumn
        Me.colYear = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.colMemo = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.colTotal = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.colNewMoney = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.colObMoney = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.colCpoId = New System.Windows.Forms.DataGridViewTextBoxColumn
        CType(Me.dg_cpo, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'btn_close
        '
        Me.btn_close.BackColor = System.Drawing.Color.Gainsboro
        Me.btn_close.Location = New System.Drawing.Point(575, 59)
        Me.btn_close.Name = "btn_close"
        Me.btn_close.Size = New System.Drawing.Size(100, 24)
        Me.btn_close.TabIndex = 4
        Me.btn_close.Text = "戻る"
        Me.btn_close.UseVisualStyleBackColor = False
        '
        'dg_cpo
        '
        Me.dg_cpo.AllowUserToAddRows = False
        Me.dg_cpo.AllowUserToDeleteRows = False
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle1.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle1.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        DataGridViewCellStyle1.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.SystemColors.WindowText
        Me.dg_cpo.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle1
        Me.dg_cpo.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dg_cpo.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.col_edit, Me.col_delete, Me.colYear, Me.colMemo, Me.colTotal, Me.colNewMoney, Me.colObMoney, Me.colCpoId})
        Me.dg_cpo.Location = New System.Drawing.Point(12, 95)
        Me.dg_cpo.Name = "dg_cpo"
        Me.dg_cpo.ReadOnly = True
        Me.dg_cpo.RowHeadersVisible = False
        Me.dg_cpo.RowTemplate.Height = 21
        Me.dg_cpo.Size = New System.Drawing.Size(665, 177)
        Me.dg_cpo.TabIndex = 3
        '
        'Label4
        '
        Me.Label4.BackColor = System.Drawing.Color.FromArgb(CType(CType(239, Byte), Integer), CType(CType(148, Byte), Integer), CType(CType(229, Byte), Integer))
        Me.Label4.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 20.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label4.ForeColor = System.Drawing.Color.White
        Me.Label4.Location = New System.Drawing.Point(12, 9)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(665, 34)
        Me.Label4.TabIndex = 102
        Me.Label4.Text = "CPOの計算"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'btn_cpo_report
        '
        Me.btn_cpo_report.BackColor = System.Drawing.Color.Gainsboro
        Me.btn_cpo_report.Location = New System.Drawing.Point(469, 59)
        Me.btn_cpo_report.Name = "btn_cpo_report"
        Me.btn_cpo_report.Size = New System.Drawing.Size(100, 24)
        Me.btn_cpo_report.TabIndex = 103
        Me.btn_cpo_report.Text = "CPOを計算する"
        Me.btn_cpo_report.UseVisualStyleBackColor = False
        '
        'btn_add_cpo
        '
        Me.btn_add_cpo.BackColor = System.Drawing.Color.Gainsboro
        Me.btn_add_cpo.Location = New System.Drawing.Point(250, 59)
        Me.btn_add_cpo.Name = "btn_add_cpo"
        Me.btn_add_cpo.Size = New System.Drawing.Size(100, 24)
        Me.btn_add_cpo.TabIndex = 104
        Me.btn_add_cpo.Text = "販促費の追加"
        Me.btn_add_cpo.UseVisualStyleBackColor = False
        '
        'Label47
        '
        Me.Label47.Location = New System.Drawing.Point(81, 60)
        Me.Label47.Name = "Label47"
        Me.Label47.Size = New System.Drawing.Size(39, 23)
        Me.Label47.TabIndex = 267
        Me.Label47.Text = "年度"
        Me.Label47.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'cmb_year
        '
        Me.cmb_year.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmb_year.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cmb_year.Items.AddRange(New Object() {"1900", "1901", "1902", "1903", "1904", "1905", "1906", "1907", "1908", "1909", "1910", "1911", "1912", "1913", "1914", "1915", "1916", "1917", "1918", "1919", "1920", "1921", "1922", "1923", "1924", "1925", "1926", "1927", "1928", "1929", "1930", "1931", "1932", "1933", "1934", "1935", "1936", "1937", "1938", "1939", "1940", "1941", "1942", "1943", "1944", "1945", "1946", "1947", "1948", "1949", "1950", "1951", "1952", "1953", "1954", "1955", "1956", "1957", "1958", "1959", "1960", "1961", "1962", "1963", "1964", "1965", "1966", "1967", "1968", "1969", "1970", "1971", "1972", "1973", "1974", "1975", "1976", "1977", "1978", "1979", "1980", "1981", "1982", "1983", "1984", "1985", "1986", "1987", "1988", "1989", "1990", "1991", "1992", "1993", "1994", "1995", "1996", "1997", "1998", "1999", "2000", "2001", "2002", "2003", "2004", "2005", "2006", "2007"})
        Me.cmb_year.Location = New System.Drawing.Point(17, 59)
        Me.cmb_year.Name = "cmb_year"
        Me.cmb_year.Size = New System.Drawing.Size(63, 24)
        Me.cmb_year.TabIndex = 266
        '
        'btn_view
        '
        Me.btn_view.BackColor = System.Drawing.Color.Gainsboro
        Me.btn_view.Location = New System.Drawing.Point(126, 59)
        Me.btn_view.Name = "btn_view"
        Me.btn_view.Size = New System.Drawing.Size(60, 24)
        Me.btn_view.TabIndex = 268
        Me.btn_view.Text = "表示"
        Me.btn_view.UseVisualStyleBackColor = False
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label19.Location = New System.Drawing.Point(351, 65)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(52, 13)
        Me.Label19.TabIndex = 270
        Me.Label19.Text = "開始月"
        '
        'cmb_month
        '
        Me.cmb_month.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmb_month.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cmb_month.FormattingEnabled = True
        Me.cmb_month.Items.AddRange(New Object() {"1", "2", "3", "4", "5", "6", "7", "8", "9", "10", "11", "12"})
        Me.cmb_month.Location = New System.Drawing.Point(406, 59)
        Me.cmb_month.Name = "cmb_month"
        Me.cmb_month.Size = New System.Drawing.Size(57, 24)
        Me.cmb_month.TabIndex = 269
        '
        'SaveFDlg
        '
        Me.SaveFDlg.Filter = "Excel 97-2003ブック(*.xls)|*.xls"
        '
        'col_edit
        '
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle2.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle2.NullValue = "修正"
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.Color.Black
        Me.col_edit.DefaultCellStyle = DataGridViewCellStyle2
        Me.col_edit.Frozen = True
        Me.col_edit.HeaderText = "修正"
        Me.col_edit.Name = "col_edit"
        Me.col_edit.ReadOnly = True
        Me.col_edit.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.col_edit.Text = "修正"
        Me.col_edit.Width = 60
        '
        'col_delete
        '
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle3.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle3.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle3.NullValue = "削除"
        DataGridViewCellStyle3.SelectionBackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle3.SelectionForeColor = System.Drawing.Color.Black
        Me.col_delete.DefaultCellStyle = DataGridViewCellStyle3
        Me.col_delete.Frozen = True
        Me.col_delete.HeaderText = "削除"
        Me.col_delete.Name = "col_delete"
        Me.col_delete.ReadOnly = True
        Me.col_delete.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.col_delete.Width = 60
        '
        'colYear
        '
        Me.colYear.DataPropertyName = "CPO_YEAR"
        DataGridViewCellStyle4.SelectionBackColor = System.Drawing.Color.White
        DataGridViewCellStyle4.SelectionForeColor = System.Drawing.Color.Black
        Me.colYear.DefaultCellStyle = DataGridViewCellStyle4
        Me.colYear.HeaderText = "年"
        Me.colYear.Name = "colYear"
        Me.colYear.ReadOnly = True
        Me.colYear.Width = 55
        '
        'colMemo
        '
        Me.colMemo.DataPropertyName = "MEMO"
        DataGridViewCellStyle5.SelectionBackColor = System.Drawing.Color.White
        DataGridViewCellStyle5.SelectionForeColor = System.Drawing.Color.Black
        Me.colMemo.DefaultCellStyle = DataGridViewCellStyle5
        Me.colMemo.HeaderText = "販促内容"
        Me.colMemo.Name = "colMemo"
        Me.colMemo.ReadOnly = True
        Me.colMemo.Width = 200
        '
        'colTotal
        '
        Me.colTotal.DataPropertyName = "TOTAL_MONEY"
        DataGridViewCellStyle6.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle6.Format = "N0"
        DataGridViewCellStyle6.NullValue = Nothing
        DataGridViewCellStyle6.SelectionBackColor = System.Drawing.Color.White
        DataGridViewCellStyle6.SelectionForeColor = System.Drawing.Color.Black
        Me.colTotal.DefaultCellStyle = DataGridViewCellStyle6
        Me.colTotal.HeaderText = "合計"
        Me.colTotal.Name = "colTotal"
        Me.colTotal.ReadOnly = True
        Me.colTotal.Width = 90
        '
        'colNewMoney
        '
        Me.colNewMoney.DataPropertyName = "NEW_MONEY"
        DataGridViewCellStyle7.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle7.Format = "N0"
        DataGridViewCellStyle7.NullValue = Nothing
        Me.colNewMoney.DefaultCellStyle = DataGridViewCellStyle7
        Me.colNewMoney.HeaderText = "新規"
        Me.colNewMoney.Name = "colNewMoney"
        Me.colNewMoney.ReadOnly = True
        Me.colNewMoney.Width = 90
        '
        'colObMoney
        '
        Me.colObMoney.DataPropertyName = "OB_MONEY"
        DataGridViewCellStyle8.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle8.Format = "N0"
        DataGridViewCellStyle8.NullValue = Nothing
        Me.colObMoney.DefaultCellStyle = DataGridViewCellStyle8
        Me.colObMoney.HeaderText = "OB"
        Me.colObMoney.Name = "colObMoney"
        Me.colObMoney.ReadOnly = True
        Me.colObMoney.Width = 90
        '
        'colCpoId
        '
        Me.colCpoId.DataPropertyName = "CPO_ID"
        Me.colCpoId.HeaderText = "CpoID"
        Me.colCpoId.Name = "colCpoId"
        Me.colCpoId.ReadOnly = True
        Me.colCpoId.Visible = False
        '
        'frm_analtsis_cpo
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(690, 283)
        Me.Controls.Add(Me.Label19)
        Me.Controls.Add(Me.cmb_month)
        Me.Controls.Add(Me.btn_view)
        Me.Controls.Add(Me.Label47)
        Me.Controls.Add(Me.cmb_year)
        Me.Controls.Add(Me.btn_add_cpo)
        Me.Controls.Add(Me.btn_cpo_report)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.btn_close)
        Me.Controls.Add(Me.dg_cpo)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frm_analtsis_cpo"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "CPOの計算"
        CType(Me.dg_cpo, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents btn_close As System.Windows.Forms.Button
    Friend WithEvents dg_cpo As System.Windows.Forms.DataGridView
    Friend WithEvents Column1 As System.Windows.Forms.DataGridViewButtonColumn
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents btn_cpo_report As System.Windows.Forms.Button
    Friend WithEvents btn_add_cpo As System.Windows.Forms.Button
    Friend WithEvents Label47 As System.Windows.Forms.Label
    Friend WithEvents cmb_year As System.Windows.Forms.ComboBox
    Friend WithEvents btn_view As System.Windows.Forms.Button
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents cmb_month As System.Windows.Forms.ComboBox
    Friend WithEvents SaveFDlg As System.Windows.Forms.SaveFileDialog
    Friend WithEvents col_edit As System.Windows.Forms.DataGridViewButtonColumn
    Friend WithEvents col_delete As System.Windows.Forms.DataGridViewButtonColumn
    Friend WithEvents colYear As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colMemo As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colTotal As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colNewMoney As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colObMoney As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colCpoId As System.Windows.Forms.DataGridViewTextBoxColumn
End Class
