<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frm_product_manager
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
        Me.Button1 = New System.Windows.Forms.Button
        Me.pic_rogo = New System.Windows.Forms.PictureBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.grp_search = New System.Windows.Forms.GroupBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.cmb_maker_name = New System.Windows.Forms.ComboBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.cmb_area = New System.Windows.Forms.ComboBox
        Me.Label4 = New System.Windows.Forms.Label
        Me.txt_product_num = New System.Windows.Forms.TextBox
        Me.Label5 = New System.Windows.Forms.Label
        Me.txt_product_name = New System.Windows.Forms.TextBox
        Me.btn_search = New System.Windows.Forms.Button
        Me.btn_clear = New System.Windows.Forms.Button
        Me.grp_edit = New System.Windows.Forms.GroupBox
        Me.Label6 = New System.Windows.Forms.Label
        Me.cmb_edit_maker = New System.Windows.Forms.ComboBox
        Me.Label7 = New System.Windows.Forms.Label
        Me.cmb_edit_kig = New System.Windows.Forms.ComboBox
        Me.Label8 = New System.Windows.Forms.Label
        Me.cmb_edit_area = New System.Windows.Forms.ComboBox
        Me.Label9 = New System.Windows.Forms.Label
        Me.txt_edit_product_num = New System.Windows.Forms.TextBox
        Me.Label10 = New System.Windows.Forms.Label
        Me.txt_edit_product_name = New System.Windows.Forms.TextBox
        Me.Label11 = New System.Windows.Forms.Label
        Me.txt_edit_size = New System.Windows.Forms.TextBox
        Me.Label12 = New System.Windows.Forms.Label
        Me.txt_edit_price = New System.Windows.Forms.TextBox
        Me.Label13 = New System.Windows.Forms.Label
        Me.txt_edit_explanation = New System.Windows.Forms.TextBox
        Me.btn_regist = New System.Windows.Forms.Button
        Me.btn_update = New System.Windows.Forms.Button
        Me.btn_edit_clear = New System.Windows.Forms.Button
        Me.btn_import = New System.Windows.Forms.Button
        Me.lbl_count = New System.Windows.Forms.Label
        Me.dg_list = New System.Windows.Forms.DataGridView
        Me.col_edit = New System.Windows.Forms.DataGridViewButtonColumn
        Me.col_del = New System.Windows.Forms.DataGridViewButtonColumn
        Me.col_maker_name = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.col_kig_name = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.col_area = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.col_product_number = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.col_product_name = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.col_size = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.col_price = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.col_explanation = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.ofd_import = New System.Windows.Forms.OpenFileDialog
        CType(Me.pic_rogo, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dg_list, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grp_search.SuspendLayout()
        Me.grp_edit.SuspendLayout()
        Me.SuspendLayout()
        '
        'Button1
        '
        Me.Button1.BackgroundImage = My.Resources.Resources.to_c
        Me.Button1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.Button1.Location = New System.Drawing.Point(16, 8)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(181, 34)
        Me.Button1.TabIndex = 1
        '
        'pic_rogo
        '
        Me.pic_rogo.BackgroundImage = My.Resources.Resources.head_rogo_c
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
        Me.Label1.Text = "商品情報管理"
        '
        'grp_search
        '
        Me.grp_search.Controls.Add(Me.btn_clear)
        Me.grp_search.Controls.Add(Me.btn_search)
        Me.grp_search.Controls.Add(Me.txt_product_name)
        Me.grp_search.Controls.Add(Me.Label5)
        Me.grp_search.Controls.Add(Me.txt_product_num)
        Me.grp_search.Controls.Add(Me.Label4)
        Me.grp_search.Controls.Add(Me.cmb_area)
        Me.grp_search.Controls.Add(Me.Label3)
        Me.grp_search.Controls.Add(Me.cmb_maker_name)
        Me.grp_search.Controls.Add(Me.Label2)
        Me.grp_search.Location = New System.Drawing.Point(16, 96)
        Me.grp_search.Name = "grp_search"
        Me.grp_search.Size = New System.Drawing.Size(944, 56)
        Me.grp_search.TabIndex = 4
        Me.grp_search.TabStop = False
        Me.grp_search.Text = "検索条件"
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(8, 24)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(54, 12)
        Me.Label2.TabIndex = 5
        Me.Label2.Text = "メーカー"
        '
        'cmb_maker_name
        '
        Me.cmb_maker_name.Location = New System.Drawing.Point(68, 20)
        Me.cmb_maker_name.Name = "cmb_maker_name"
        Me.cmb_maker_name.Size = New System.Drawing.Size(140, 20)
        Me.cmb_maker_name.TabIndex = 6
        '
        'Label3
        '
        Me.Label3.Location = New System.Drawing.Point(216, 24)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(34, 12)
        Me.Label3.TabIndex = 7
        Me.Label3.Text = "部位"
        '
        'cmb_area
        '
        Me.cmb_area.Location = New System.Drawing.Point(256, 20)
        Me.cmb_area.Name = "cmb_area"
        Me.cmb_area.Size = New System.Drawing.Size(110, 20)
        Me.cmb_area.TabIndex = 8
        '
        'Label4
        '
        Me.Label4.Location = New System.Drawing.Point(378, 24)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(34, 12)
        Me.Label4.TabIndex = 9
        Me.Label4.Text = "品番"
        '
        'txt_product_num
        '
        Me.txt_product_num.Location = New System.Drawing.Point(418, 20)
        Me.txt_product_num.Name = "txt_product_num"
        Me.txt_product_num.Size = New System.Drawing.Size(110, 19)
        Me.txt_product_num.TabIndex = 10
        '
        'Label5
        '
        Me.Label5.Location = New System.Drawing.Point(536, 24)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(44, 12)
        Me.Label5.TabIndex = 11
        Me.Label5.Text = "商品名"
        '
        'txt_product_name
        '
        Me.txt_product_name.Location = New System.Drawing.Point(586, 20)
        Me.txt_product_name.Name = "txt_product_name"
        Me.txt_product_name.Size = New System.Drawing.Size(140, 19)
        Me.txt_product_name.TabIndex = 12
        '
        'btn_search
        '
        Me.btn_search.BackColor = System.Drawing.Color.Gainsboro
        Me.btn_search.Location = New System.Drawing.Point(740, 17)
        Me.btn_search.Name = "btn_search"
        Me.btn_search.Size = New System.Drawing.Size(90, 26)
        Me.btn_search.TabIndex = 13
        Me.btn_search.Text = "検索する"
        Me.btn_search.UseVisualStyleBackColor = False
        '
        'btn_clear
        '
        Me.btn_clear.BackColor = System.Drawing.Color.Gainsboro
        Me.btn_clear.Location = New System.Drawing.Point(838, 17)
        Me.btn_clear.Name = "btn_clear"
        Me.btn_clear.Size = New System.Drawing.Size(90, 26)
        Me.btn_clear.TabIndex = 14
        Me.btn_clear.Text = "クリア"
        Me.btn_clear.UseVisualStyleBackColor = False
        '
        'grp_edit
        '
        Me.grp_edit.Controls.Add(Me.btn_edit_clear)
        Me.grp_edit.Controls.Add(Me.btn_update)
        Me.grp_edit.Controls.Add(Me.btn_regist)
        Me.grp_edit.Controls.Add(Me.txt_edit_explanation)
        Me.grp_edit.Controls.Add(Me.Label13)
        Me.grp_edit.Controls.Add(Me.txt_edit_price)
        Me.grp_edit.Controls.Add(Me.Label12)
        Me.grp_edit.Controls.Add(Me.txt_edit_size)
        Me.grp_edit.Controls.Add(Me.Label11)
        Me.grp_edit.Controls.Add(Me.txt_edit_product_name)
        Me.grp_edit.Controls.Add(Me.Label10)
        Me.grp_edit.Controls.Add(Me.txt_edit_product_num)
        Me.grp_edit.Controls.Add(Me.Label9)
        Me.grp_edit.Controls.Add(Me.cmb_edit_area)
        Me.grp_edit.Controls.Add(Me.Label8)
        Me.grp_edit.Controls.Add(Me.cmb_edit_kig)
        Me.grp_edit.Controls.Add(Me.Label7)
        Me.grp_edit.Controls.Add(Me.cmb_edit_maker)
        Me.grp_edit.Controls.Add(Me.Label6)
        Me.grp_edit.Location = New System.Drawing.Point(16, 156)
        Me.grp_edit.Name = "grp_edit"
        Me.grp_edit.Size = New System.Drawing.Size(944, 84)
        Me.grp_edit.TabIndex = 15
        Me.grp_edit.TabStop = False
        Me.grp_edit.Text = "商品情報"
        '
        'Label6
        '
        Me.Label6.Location = New System.Drawing.Point(8, 22)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(54, 12)
        Me.Label6.TabIndex = 16
        Me.Label6.Text = "メーカー"
        '
        'cmb_edit_maker
        '
        Me.cmb_edit_maker.Location = New System.Drawing.Point(68, 18)
        Me.cmb_edit_maker.Name = "cmb_edit_maker"
        Me.cmb_edit_maker.Size = New System.Drawing.Size(140, 20)
        Me.cmb_edit_maker.TabIndex = 17
        '
        'Label7
        '
        Me.Label7.Location = New System.Drawing.Point(216, 22)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(34, 12)
        Me.Label7.TabIndex = 18
        Me.Label7.Text = "器具"
        '
        'cmb_edit_kig
        '
        Me.cmb_edit_kig.Location = New System.Drawing.Point(256, 18)
        Me.cmb_edit_kig.Name = "cmb_edit_kig"
        Me.cmb_edit_kig.Size = New System.Drawing.Size(110, 20)
        Me.cmb_edit_kig.TabIndex = 19
        '
        'Label8
        '
        Me.Label8.Location = New System.Drawing.Point(378, 22)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(34, 12)
        Me.Label8.TabIndex = 20
        Me.Label8.Text = "部位"
        '
        'cmb_edit_area
        '
        Me.cmb_edit_area.Location = New System.Drawing.Point(418, 18)
        Me.cmb_edit_area.Name = "cmb_edit_area"
        Me.cmb_edit_area.Size = New System.Drawing.Size(110, 20)
        Me.cmb_edit_area.TabIndex = 21
        '
        'Label9
        '
        Me.Label9.Location = New System.Drawing.Point(536, 22)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(44, 12)
        Me.Label9.TabIndex = 22
        Me.Label9.Text = "品番"
        '
        'txt_edit_product_num
        '
        Me.txt_edit_product_num.Location = New System.Drawing.Point(586, 18)
        Me.txt_edit_product_num.Name = "txt_edit_product_num"
        Me.txt_edit_product_num.Size = New System.Drawing.Size(140, 19)
        Me.txt_edit_product_num.TabIndex = 23
        '
        'Label10
        '
        Me.Label10.Location = New System.Drawing.Point(740, 22)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(44, 12)
        Me.Label10.TabIndex = 24
        Me.Label10.Text = "商品名"
        '
        'txt_edit_product_name
        '
        Me.txt_edit_product_name.Location = New System.Drawing.Point(790, 18)
        Me.txt_edit_product_name.Name = "txt_edit_product_name"
        Me.txt_edit_product_name.Size = New System.Drawing.Size(170, 19)
        Me.txt_edit_product_name.TabIndex = 25
        '
        'Label11
        '
        Me.Label11.Location = New System.Drawing.Point(8, 52)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(54, 12)
        Me.Label11.TabIndex = 26
        Me.Label11.Text = "サイズ"
        '
        'txt_edit_size
        '
        Me.txt_edit_size.Location = New System.Drawing.Point(68, 48)
        Me.txt_edit_size.Name = "txt_edit_size"
        Me.txt_edit_size.Size = New System.Drawing.Size(100, 19)
        Me.txt_edit_size.TabIndex = 27
        '
        'Label12
        '
        Me.Label12.Location = New System.Drawing.Point(216, 52)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(34, 12)
        Me.Label12.TabIndex = 28
        Me.Label12.Text = "価格"
        '
        'txt_edit_price
        '
        Me.txt_edit_price.Location = New System.Drawing.Point(256, 48)
        Me.txt_edit_price.Name = "txt_edit_price"
        Me.txt_edit_price.Size = New System.Drawing.Size(100, 19)
        Me.txt_edit_price.TabIndex = 29
        '
        'Label13
        '
        Me.Label13.Location = New System.Drawing.Point(378, 52)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(34, 12)
        Me.Label13.TabIndex = 30
        Me.Label13.Text = "説明"
        '
        'txt_edit_explanation
        '
        Me.txt_edit_explanation.Location = New System.Drawing.Point(418, 48)
        Me.txt_edit_explanation.Name = "txt_edit_explanation"
        Me.txt_edit_explanation.Size = New System.Drawing.Size(200, 19)
        Me.txt_edit_explanation.TabIndex = 31
        '
        'btn_regist
        '
        Me.btn_regist.BackColor = System.Drawing.Color.Gainsboro
        Me.btn_regist.Location = New System.Drawing.Point(640, 46)
        Me.btn_regist.Name = "btn_regist"
        Me.btn_regist.Size = New System.Drawing.Size(90, 26)
        Me.btn_regist.TabIndex = 32
        Me.btn_regist.Text = "登録する"
        Me.btn_regist.UseVisualStyleBackColor = False
        '
        'btn_update
        '
        Me.btn_update.BackColor = System.Drawing.Color.Gainsboro
        Me.btn_update.Location = New System.Drawing.Point(738, 46)
        Me.btn_update.Name = "btn_update"
        Me.btn_update.Size = New System.Drawing.Size(90, 26)
        Me.btn_update.TabIndex = 33
        Me.btn_update.Text = "更新する"
        Me.btn_update.UseVisualStyleBackColor = False
        '
        'btn_edit_clear
        '
        Me.btn_edit_clear.BackColor = System.Drawing.Color.Gainsboro
        Me.btn_edit_clear.Location = New System.Drawing.Point(836, 46)
        Me.btn_edit_clear.Name = "btn_edit_clear"
        Me.btn_edit_clear.Size = New System.Drawing.Size(90, 26)
        Me.btn_edit_clear.TabIndex = 34
        Me.btn_edit_clear.Text = "クリア"
        Me.btn_edit_clear.UseVisualStyleBackColor = False
        '
        'btn_import
        '
        Me.btn_import.BackColor = System.Drawing.Color.Gainsboro
        Me.btn_import.Location = New System.Drawing.Point(16, 248)
        Me.btn_import.Name = "btn_import"
        Me.btn_import.Size = New System.Drawing.Size(130, 26)
        Me.btn_import.TabIndex = 35
        Me.btn_import.Text = "CSV取込"
        Me.btn_import.UseVisualStyleBackColor = False
        '
        'lbl_count
        '
        Me.lbl_count.Location = New System.Drawing.Point(760, 254)
        Me.lbl_count.Name = "lbl_count"
        Me.lbl_count.Size = New System.Drawing.Size(200, 12)
        Me.lbl_count.TabIndex = 36
        Me.lbl_count.Text = ""
        '
        'dg_list
        '
        Me.dg_list.AllowUserToAddRows = False
        Me.dg_list.AllowUserToDeleteRows = False
        Me.dg_list.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dg_list.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.col_edit, Me.col_del, Me.col_maker_name, Me.col_kig_name, Me.col_area, Me.col_product_number, Me.col_product_name, Me.col_size, Me.col_price, Me.col_explanation})
        Me.dg_list.Location = New System.Drawing.Point(16, 280)
        Me.dg_list.Name = "dg_list"
        Me.dg_list.ReadOnly = True
        Me.dg_list.RowHeadersVisible = False
        Me.dg_list.RowTemplate.Height = 21
        Me.dg_list.Size = New System.Drawing.Size(944, 400)
        Me.dg_list.TabIndex = 37
        '
        'col_edit
        '
        Me.col_edit.HeaderText = "修正"
        Me.col_edit.Name = "col_edit"
        Me.col_edit.ReadOnly = True
        Me.col_edit.Text = "修正"
        Me.col_edit.UseColumnTextForButtonValue = True
        Me.col_edit.Width = 60
        '
        'col_del
        '
        Me.col_del.HeaderText = "削除"
        Me.col_del.Name = "col_del"
        Me.col_del.ReadOnly = True
        Me.col_del.Text = "削除"
        Me.col_del.UseColumnTextForButtonValue = True
        Me.col_del.Width = 60
        '
        'col_maker_name
        '
        Me.col_maker_name.DataPropertyName = "MAKER_NAME"
        Me.col_maker_name.HeaderText = "メーカー"
        Me.col_maker_name.Name = "col_maker_name"
        Me.col_maker_name.ReadOnly = True
        Me.col_maker_name.Width = 120
        '
        'col_kig_name
        '
        Me.col_kig_name.DataPropertyName = "KIG_NAME"
        Me.col_kig_name.HeaderText = "器具"
        Me.col_kig_name.Name = "col_kig_name"
        Me.col_kig_name.ReadOnly = True
        Me.col_kig_name.Width = 100
        '
        'col_area
        '
        Me.col_area.DataPropertyName = "AREA"
        Me.col_area.HeaderText = "部位"
        Me.col_area.Name = "col_area"
        Me.col_area.ReadOnly = True
        Me.col_area.Width = 90
        '
        'col_product_number
        '
        Me.col_product_number.DataPropertyName = "PRODUCT_NUMBER"
        Me.col_product_number.HeaderText = "品番"
        Me.col_product_number.Name = "col_product_number"
        Me.col_product_number.ReadOnly = True
        Me.col_product_number.Width = 120
        '
        'col_product_name
        '
        Me.col_product_name.DataPropertyName = "PRODUCT_NAME"
        Me.col_product_name.HeaderText = "商品名"
        Me.col_product_name.Name = "col_product_name"
        Me.col_product_name.ReadOnly = True
        Me.col_product_name.Width = 170
        '
        'col_size
        '
        Me.col_size.DataPropertyName = "SIZE"
        Me.col_size.HeaderText = "サイズ"
        Me.col_size.Name = "col_size"
        Me.col_size.ReadOnly = True
        Me.col_size.Width = 70
        '
        'col_price
        '
        Me.col_price.DataPropertyName = "PRICE"
        Me.col_price.HeaderText = "価格"
        Me.col_price.Name = "col_price"
        Me.col_price.ReadOnly = True
        Me.col_price.Width = 70
        '
        'col_explanation
        '
        Me.col_explanation.DataPropertyName = "EXPLANATION"
        Me.col_explanation.HeaderText = "説明"
        Me.col_explanation.Name = "col_explanation"
        Me.col_explanation.ReadOnly = True
        Me.col_explanation.Width = 150
        '
        'ofd_import
        '
        Me.ofd_import.Filter = "CSVファイル(*.csv)|*.csv"
        '
        'frm_product_manager
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(220, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(230, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(974, 724)
        Me.ControlBox = False
        Me.Controls.Add(Me.dg_list)
        Me.Controls.Add(Me.lbl_count)
        Me.Controls.Add(Me.btn_import)
        Me.Controls.Add(Me.grp_edit)
        Me.Controls.Add(Me.grp_search)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.pic_rogo)
        Me.Controls.Add(Me.Button1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frm_product_manager"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        CType(Me.pic_rogo, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dg_list, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grp_search.ResumeLayout(False)
        Me.grp_search.PerformLayout()
        Me.grp_edit.ResumeLayout(False)
        Me.grp_edit.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents pic_rogo As System.Windows.Forms.PictureBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents grp_search As System.Windows.Forms.GroupBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents cmb_maker_name As System.Windows.Forms.ComboBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents cmb_area As System.Windows.Forms.ComboBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents txt_product_num As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents txt_product_name As System.Windows.Forms.TextBox
    Friend WithEvents btn_search As System.Windows.Forms.Button
    Friend WithEvents btn_clear As System.Windows.Forms.Button
    Friend WithEvents grp_edit As System.Windows.Forms.GroupBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents cmb_edit_maker As System.Windows.Forms.ComboBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents cmb_edit_kig As System.Windows.Forms.ComboBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents cmb_edit_area As System.Windows.Forms.ComboBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents txt_edit_product_num As System.Windows.Forms.TextBox
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents txt_edit_product_name As System.Windows.Forms.TextBox
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents txt_edit_size As System.Windows.Forms.TextBox
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents txt_edit_price As System.Windows.Forms.TextBox
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents txt_edit_explanation As System.Windows.Forms.TextBox
    Friend WithEvents btn_regist As System.Windows.Forms.Button
    Friend WithEvents btn_update As System.Windows.Forms.Button
    Friend WithEvents btn_edit_clear As System.Windows.Forms.Button
    Friend WithEvents btn_import As System.Windows.Forms.Button
    Friend WithEvents lbl_count As System.Windows.Forms.Label
    Friend WithEvents dg_list As System.Windows.Forms.DataGridView
    Friend WithEvents col_edit As System.Windows.Forms.DataGridViewButtonColumn
    Friend WithEvents col_del As System.Windows.Forms.DataGridViewButtonColumn
    Friend WithEvents col_maker_name As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents col_kig_name As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents col_area As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents col_product_number As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents col_product_name As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents col_size As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents col_price As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents col_explanation As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ofd_import As System.Windows.Forms.OpenFileDialog
End Class
