<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frm_customer_layer_sample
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
        Me.btn_back = New System.Windows.Forms.Button
        Me.pic_rogo = New System.Windows.Forms.PictureBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.lbl_customer_name = New System.Windows.Forms.Label
        Me.lbl_condition = New System.Windows.Forms.Label
        Me.btn_check = New System.Windows.Forms.Button
        Me.btn_uncheck = New System.Windows.Forms.Button
        Me.btn_csv = New System.Windows.Forms.Button
        Me.btn_excel = New System.Windows.Forms.Button
        Me.dg_list = New System.Windows.Forms.DataGridView
        Me.col_check = New System.Windows.Forms.DataGridViewCheckBoxColumn
        Me.col_name = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.col_name_kana = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.col_customer_cd = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.col_disp_no = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.col_zip_code = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.col_address1 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.col_address2 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.col_phone = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.col_fax = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.lbl_count = New System.Windows.Forms.Label
        Me.sfd_output = New System.Windows.Forms.SaveFileDialog
        CType(Me.pic_rogo, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dg_list, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'btn_back
        '
        Me.btn_back.BackColor = System.Drawing.Color.Gainsboro
        Me.btn_back.Location = New System.Drawing.Point(16, 8)
        Me.btn_back.Name = "btn_back"
        Me.btn_back.Size = New System.Drawing.Size(120, 34)
        Me.btn_back.TabIndex = 1
        Me.btn_back.Text = "戻る"
        Me.btn_back.UseVisualStyleBackColor = False
        '
        'pic_rogo
        '
        Me.pic_rogo.BackgroundImage = My.Resources.Resources.head_rogo_b
        Me.pic_rogo.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.pic_rogo.Location = New System.Drawing.Point(730, 0)
        Me.pic_rogo.Name = "pic_rogo"
        Me.pic_rogo.Size = New System.Drawing.Size(241, 44)
        Me.pic_rogo.TabIndex = 2
        Me.pic_rogo.TabStop = False
        '
        'Label1
        '
        Me.Label1.Font = New System.Drawing.Font("MS UI Gothic", 15.75!, System.Drawing.FontStyle.Bold)
        Me.Label1.Location = New System.Drawing.Point(12, 67)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(400, 22)
        Me.Label1.TabIndex = 3
        Me.Label1.Text = "RFM分析 層別一覧"
        '
        'lbl_customer_name
        '
        Me.lbl_customer_name.BackColor = System.Drawing.Color.White
        Me.lbl_customer_name.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_customer_name.Location = New System.Drawing.Point(16, 100)
        Me.lbl_customer_name.Name = "lbl_customer_name"
        Me.lbl_customer_name.Size = New System.Drawing.Size(300, 19)
        Me.lbl_customer_name.TabIndex = 4
        Me.lbl_customer_name.Text = ""
        '
        'lbl_condition
        '
        Me.lbl_condition.BackColor = System.Drawing.Color.White
        Me.lbl_condition.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_condition.Location = New System.Drawing.Point(330, 100)
        Me.lbl_condition.Name = "lbl_condition"
        Me.lbl_condition.Size = New System.Drawing.Size(630, 19)
        Me.lbl_condition.TabIndex = 5
        Me.lbl_condition.Text = ""
        '
        'btn_check
        '
        Me.btn_check.BackColor = System.Drawing.Color.Gainsboro
        Me.btn_check.Location = New System.Drawing.Point(16, 128)
        Me.btn_check.Name = "btn_check"
        Me.btn_check.Size = New System.Drawing.Size(100, 26)
        Me.btn_check.TabIndex = 6
        Me.btn_check.Text = "全選択"
        Me.btn_check.UseVisualStyleBackColor = False
        '
        'btn_uncheck
        '
        Me.btn_uncheck.BackColor = System.Drawing.Color.Gainsboro
        Me.btn_uncheck.Location = New System.Drawing.Point(124, 128)
        Me.btn_uncheck.Name = "btn_uncheck"
        Me.btn_uncheck.Size = New System.Drawing.Size(100, 26)
        Me.btn_uncheck.TabIndex = 7
        Me.btn_uncheck.Text = "全解除"
        Me.btn_uncheck.UseVisualStyleBackColor = False
        '
        'btn_csv
        '
        Me.btn_csv.BackColor = System.Drawing.Color.Gainsboro
        Me.btn_csv.Location = New System.Drawing.Point(700, 128)
        Me.btn_csv.Name = "btn_csv"
        Me.btn_csv.Size = New System.Drawing.Size(120, 26)
        Me.btn_csv.TabIndex = 8
        Me.btn_csv.Text = "CSV出力する"
        Me.btn_csv.UseVisualStyleBackColor = False
        '
        'btn_excel
        '
        Me.btn_excel.BackColor = System.Drawing.Color.Gainsboro
        Me.btn_excel.Location = New System.Drawing.Point(840, 128)
        Me.btn_excel.Name = "btn_excel"
        Me.btn_excel.Size = New System.Drawing.Size(120, 26)
        Me.btn_excel.TabIndex = 9
        Me.btn_excel.Text = "Excel出力する"
        Me.btn_excel.UseVisualStyleBackColor = False
        '
        'dg_list
        '
        Me.dg_list.AllowUserToAddRows = False
        Me.dg_list.AllowUserToDeleteRows = False
        Me.dg_list.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dg_list.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.col_check, Me.col_name, Me.col_name_kana, Me.col_customer_cd, Me.col_disp_no, Me.col_zip_code, Me.col_address1, Me.col_address2, Me.col_phone, Me.col_fax})
        Me.dg_list.Location = New System.Drawing.Point(16, 162)
        Me.dg_list.Name = "dg_list"
        Me.dg_list.RowHeadersVisible = False
        Me.dg_list.RowTemplate.Height = 21
        Me.dg_list.Size = New System.Drawing.Size(944, 500)
        Me.dg_list.TabIndex = 10
        '
        'col_check
        '
        Me.col_check.HeaderText = "選択"
        Me.col_check.Name = "col_check"
        Me.col_check.Width = 40
        '
        'col_name
        '
        Me.col_name.DataPropertyName = "NAME"
        Me.col_name.HeaderText = "氏名"
        Me.col_name.Name = "col_name"
        Me.col_name.ReadOnly = True
        Me.col_name.Width = 140
        '
        'col_name_kana
        '
        Me.col_name_kana.DataPropertyName = "NAME_KANA"
        Me.col_name_kana.HeaderText = "フリガナ"
        Me.col_name_kana.Name = "col_name_kana"
        Me.col_name_kana.ReadOnly = True
        Me.col_name_kana.Width = 140
        '
        'col_customer_cd
        '
        Me.col_customer_cd.DataPropertyName = "CUSTOMER_CD"
        Me.col_customer_cd.HeaderText = "顧客コード"
        Me.col_customer_cd.Name = "col_customer_cd"
        Me.col_customer_cd.ReadOnly = True
        Me.col_customer_cd.Width = 80
        '
        'col_disp_no
        '
        Me.col_disp_no.DataPropertyName = "DISP_NO"
        Me.col_disp_no.HeaderText = "表示番号"
        Me.col_disp_no.Name = "col_disp_no"
        Me.col_disp_no.ReadOnly = True
        Me.col_disp_no.Visible = False
        Me.col_disp_no.Width = 70
        '
        'col_zip_code
        '
        Me.col_zip_code.DataPropertyName = "ZIP_CODE"
        Me.col_zip_code.HeaderText = "郵便番号"
        Me.col_zip_code.Name = "col_zip_code"
        Me.col_zip_code.ReadOnly = True
        Me.col_zip_code.Width = 75
        '
        'col_address1
        '
        Me.col_address1.DataPropertyName = "ADDRESS1"
        Me.col_address1.HeaderText = "住所"
        Me.col_address1.Name = "col_address1"
        Me.col_address1.ReadOnly = True
        Me.col_address1.Width = 200
        '
        'col_address2
        '
        Me.col_address2.DataPropertyName = "ADDRESS2"
        Me.col_address2.HeaderText = "マンション名など"
        Me.col_address2.Name = "col_address2"
        Me.col_address2.ReadOnly = True
        Me.col_address2.Width = 120
        '
        'col_phone
        '
        Me.col_phone.DataPropertyName = "PHONE"
        Me.col_phone.HeaderText = "電話番号"
        Me.col_phone.Name = "col_phone"
        Me.col_phone.ReadOnly = True
        Me.col_phone.Width = 110
        '
        'col_fax
        '
        Me.col_fax.DataPropertyName = "FAX"
        Me.col_fax.HeaderText = "FAX"
        Me.col_fax.Name = "col_fax"
        Me.col_fax.ReadOnly = True
        Me.col_fax.Width = 110
        '
        'lbl_count
        '
        Me.lbl_count.BackColor = System.Drawing.Color.White
        Me.lbl_count.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_count.Location = New System.Drawing.Point(16, 670)
        Me.lbl_count.Name = "lbl_count"
        Me.lbl_count.Size = New System.Drawing.Size(200, 19)
        Me.lbl_count.TabIndex = 11
        Me.lbl_count.Text = ""
        '
        'sfd_output
        '
        Me.sfd_output.Filter = "Excelファイル(*.xls)|*.xls"
        '
        'frm_customer_layer_sample
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(974, 724)
        Me.ControlBox = False
        Me.Controls.Add(Me.lbl_count)
        Me.Controls.Add(Me.dg_list)
        Me.Controls.Add(Me.btn_excel)
        Me.Controls.Add(Me.btn_csv)
        Me.Controls.Add(Me.btn_uncheck)
        Me.Controls.Add(Me.btn_check)
        Me.Controls.Add(Me.lbl_condition)
        Me.Controls.Add(Me.lbl_customer_name)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.pic_rogo)
        Me.Controls.Add(Me.btn_back)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frm_customer_layer_sample"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        CType(Me.pic_rogo, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dg_list, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents btn_back As System.Windows.Forms.Button
    Friend WithEvents pic_rogo As System.Windows.Forms.PictureBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents lbl_customer_name As System.Windows.Forms.Label
    Friend WithEvents lbl_condition As System.Windows.Forms.Label
    Friend WithEvents btn_check As System.Windows.Forms.Button
    Friend WithEvents btn_uncheck As System.Windows.Forms.Button
    Friend WithEvents btn_csv As System.Windows.Forms.Button
    Friend WithEvents btn_excel As System.Windows.Forms.Button
    Friend WithEvents dg_list As System.Windows.Forms.DataGridView
    Friend WithEvents col_check As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents col_name As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents col_name_kana As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents col_customer_cd As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents col_disp_no As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents col_zip_code As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents col_address1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents col_address2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents col_phone As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents col_fax As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents lbl_count As System.Windows.Forms.Label
    Friend WithEvents sfd_output As System.Windows.Forms.SaveFileDialog
End Class
