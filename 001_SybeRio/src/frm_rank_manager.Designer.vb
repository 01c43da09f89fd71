<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frm_rank_manager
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
        Me.grp_attribute1 = New System.Windows.Forms.GroupBox
        Me.txt_attribute1 = New System.Windows.Forms.TextBox
        Me.btn_edit1 = New System.Windows.Forms.Button
        Me.btn_modify1 = New System.Windows.Forms.Button
        Me.btn_cancel1 = New System.Windows.Forms.Button
        Me.grp_attribute2 = New System.Windows.Forms.GroupBox
        Me.txt_attribute2 = New System.Windows.Forms.TextBox
        Me.btn_edit2 = New System.Windows.Forms.Button
        Me.btn_modify2 = New System.Windows.Forms.Button
        Me.btn_cancel2 = New System.Windows.Forms.Button
        Me.grp_attribute3 = New System.Windows.Forms.GroupBox
        Me.txt_attribute3 = New System.Windows.Forms.TextBox
        Me.btn_edit3 = New System.Windows.Forms.Button
        Me.btn_modify3 = New System.Windows.Forms.Button
        Me.btn_cancel3 = New System.Windows.Forms.Button
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.txt_rank_name = New System.Windows.Forms.TextBox
        Me.Label4 = New System.Windows.Forms.Label
        Me.txt_explanation = New System.Windows.Forms.TextBox
        Me.btn_regist = New System.Windows.Forms.Button
        Me.btn_update = New System.Windows.Forms.Button
        Me.btn_clear = New System.Windows.Forms.Button
        Me.dg_list = New System.Windows.Forms.DataGridView
        Me.col_edit = New System.Windows.Forms.DataGridViewButtonColumn
        Me.col_del = New System.Windows.Forms.DataGridViewButtonColumn
        Me.col_rank_cd = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.col_rank_name = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.col_explanation = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.col_ord = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.col_up = New System.Windows.Forms.DataGridViewButtonColumn
        Me.col_down = New System.Windows.Forms.DataGridViewButtonColumn
        Me.Label5 = New System.Windows.Forms.Label
        Me.Label6 = New System.Windows.Forms.Label
        Me.txt_customer_rank_name = New System.Windows.Forms.TextBox
        Me.Label7 = New System.Windows.Forms.Label
        Me.txt_customer_explanation = New System.Windows.Forms.TextBox
        Me.btn_customer_regist = New System.Windows.Forms.Button
        Me.btn_customer_update = New System.Windows.Forms.Button
        Me.btn_customer_clear = New System.Windows.Forms.Button
        Me.dg_customerRank = New System.Windows.Forms.DataGridView
        Me.col_customer_edit = New System.Windows.Forms.DataGridViewButtonColumn
        Me.col_customer_del = New System.Windows.Forms.DataGridViewButtonColumn
        Me.col_customer_rank_cd = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.col_customer_rank_name = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.col_customer_explanation = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.col_customer_ord = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.col_customer_up = New System.Windows.Forms.DataGridViewButtonColumn
        Me.col_customer_down = New System.Windows.Forms.DataGridViewButtonColumn
        CType(Me.pic_rogo, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dg_list, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dg_customerRank, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grp_attribute1.SuspendLayout()
        Me.grp_attribute2.SuspendLayout()
        Me.grp_attribute3.SuspendLayout()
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
        Me.Label1.Text = "ランクマスタ管理"
        '
        'grp_attribute1
        '
        Me.grp_attribute1.Controls.Add(Me.btn_cancel1)
        Me.grp_attribute1.Controls.Add(Me.btn_modify1)
        Me.grp_attribute1.Controls.Add(Me.btn_edit1)
        Me.grp_attribute1.Controls.Add(Me.txt_attribute1)
        Me.grp_attribute1.Location = New System.Drawing.Point(16, 96)
        Me.grp_attribute1.Name = "grp_attribute1"
        Me.grp_attribute1.Size = New System.Drawing.Size(300, 80)
        Me.grp_attribute1.TabIndex = 4
        Me.grp_attribute1.TabStop = False
        Me.grp_attribute1.Text = "お客様属性1"
        '
        'txt_attribute1
        '
        Me.txt_attribute1.Location = New System.Drawing.Point(10, 20)
        Me.txt_attribute1.Name = "txt_attribute1"
        Me.txt_attribute1.Size = New System.Drawing.Size(280, 19)
        Me.txt_attribute1.TabIndex = 5
        '
        'btn_edit1
        '
        Me.btn_edit1.BackColor = System.Drawing.Color.Gainsboro
        Me.btn_edit1.Location = New System.Drawing.Point(10, 46)
        Me.btn_edit1.Name = "btn_edit1"
        Me.btn_edit1.Size = New System.Drawing.Size(84, 24)
        Me.btn_edit1.TabIndex = 6
        Me.btn_edit1.Text = "編集"
        Me.btn_edit1.UseVisualStyleBackColor = False
        '
        'btn_modify1
        '
        Me.btn_modify1.BackColor = System.Drawing.Color.Gainsboro
        Me.btn_modify1.Location = New System.Drawing.Point(104, 46)
        Me.btn_modify1.Name = "btn_modify1"
        Me.btn_modify1.Size = New System.Drawing.Size(84, 24)
        Me.btn_modify1.TabIndex = 7
        Me.btn_modify1.Text = "保存"
        Me.btn_modify1.UseVisualStyleBackColor = False
        '
        'btn_cancel1
        '
        Me.btn_cancel1.BackColor = System.Drawing.Color.Gainsboro
        Me.btn_cancel1.Location = New System.Drawing.Point(198, 46)
        Me.btn_cancel1.Name = "btn_cancel1"
        Me.btn_cancel1.Size = New System.Drawing.Size(84, 24)
        Me.btn_cancel1.TabIndex = 8
        Me.btn_cancel1.Text = "キャンセル"
        Me.btn_cancel1.UseVisualStyleBackColor = False
        '
        'grp_attribute2
        '
        Me.grp_attribute2.Controls.Add(Me.btn_cancel2)
        Me.grp_attribute2.Controls.Add(Me.btn_modify2)
        Me.grp_attribute2.Controls.Add(Me.btn_edit2)
        Me.grp_attribute2.Controls.Add(Me.txt_attribute2)
        Me.grp_attribute2.Location = New System.Drawing.Point(332, 96)
        Me.grp_attribute2.Name = "grp_attribute2"
        Me.grp_attribute2.Size = New System.Drawing.Size(300, 80)
        Me.grp_attribute2.TabIndex = 9
        Me.grp_attribute2.TabStop = False
        Me.grp_attribute2.Text = "お客様属性2"
        '
        'txt_attribute2
        '
        Me.txt_attribute2.Location = New System.Drawing.Point(10, 20)
        Me.txt_attribute2.Name = "txt_attribute2"
        Me.txt_attribute2.Size = New System.Drawing.Size(280, 19)
        Me.txt_attribute2.TabIndex = 10
        '
        'btn_edit2
        '
        Me.btn_edit2.BackColor = System.Drawing.Color.Gainsboro
        Me.btn_edit2.Location = New System.Drawing.Point(10, 46)
        Me.btn_edit2.Name = "btn_edit2"
        Me.btn_edit2.Size = New System.Drawing.Size(84, 24)
        Me.btn_edit2.TabIndex = 11
        Me.btn_edit2.Text = "編集"
        Me.btn_edit2.UseVisualStyleBackColor = False
        '
        'btn_modify2
        '
        Me.btn_modify2.BackColor = System.Drawing.Color.Gainsboro
        Me.btn_modify2.Location = New System.Drawing.Point(104, 46)
        Me.btn_modify2.Name = "btn_modify2"
        Me.btn_modify2.Size = New System.Drawing.Size(84, 24)
        Me.btn_modify2.TabIndex = 12
        Me.btn_modify2.Text = "保存"
        Me.btn_modify2.UseVisualStyleBackColor = False
        '
        'btn_cancel2
        '
        Me.btn_cancel2.BackColor = System.Drawing.Color.Gainsboro
        Me.btn_cancel2.Location = New System.Drawing.Point(198, 46)
        Me.btn_cancel2.Name = "btn_cancel2"
        Me.btn_cancel2.Size = New System.Drawing.Size(84, 24)
        Me.btn_cancel2.TabIndex = 13
        Me.btn_cancel2.Text = "キャンセル"
        Me.btn_cancel2.UseVisualStyleBackColor = False
        '
        'grp_attribute3
        '
        Me.grp_attribute3.Controls.Add(Me.btn_cancel3)
        Me.grp_attribute3.Controls.Add(Me.btn_modify3)
        Me.grp_attribute3.Controls.Add(Me.btn_edit3)
        Me.grp_attribute3.Controls.Add(Me.txt_attribute3)
        Me.grp_attribute3.Location = New System.Drawing.Point(648, 96)
        Me.grp_attribute3.Name = "grp_attribute3"
        Me.grp_attribute3.Size = New System.Drawing.Size(300, 80)
        Me.grp_attribute3.TabIndex = 14
        Me.grp_attribute3.TabStop = False
        Me.grp_attribute3.Text = "お客様属性3"
        '
        'txt_attribute3
        '
        Me.txt_attribute3.Location = New System.Drawing.Point(10, 20)
        Me.txt_attribute3.Name = "txt_attribute3"
        Me.txt_attribute3.Size = New System.Drawing.Size(280, 19)
        Me.txt_attribute3.TabIndex = 15
        '
        'btn_edit3
        '
        Me.btn_edit3.BackColor = System.Drawing.Color.Gainsboro
        Me.btn_edit3.Location = New System.Drawing.Point(10, 46)
        Me.btn_edit3.Name = "btn_edit3"
        Me.btn_edit3.Size = New System.Drawing.Size(84, 24)
        Me.btn_edit3.TabIndex = 16
        Me.btn_edit3.Text = "編集"
        Me.btn_edit3.UseVisualStyleBackColor = False
        '
        'btn_modify3
        '
        Me.btn_modify3.BackColor = System.Drawing.Color.Gainsboro
        Me.btn_modify3.Location = New System.Drawing.Point(104, 46)
        Me.btn_modify3.Name = "btn_modify3"
        Me.btn_modify3.Size = New System.Drawing.Size(84, 24)
        Me.btn_modify3.TabIndex = 17
        Me.btn_modify3.Text = "保存"
        Me.btn_modify3.UseVisualStyleBackColor = False
        '
        'btn_cancel3
        '
        Me.btn_cancel3.BackColor = System.Drawing.Color.Gainsboro
        Me.btn_cancel3.Location = New System.Drawing.Point(198, 46)
        Me.btn_cancel3.Name = "btn_cancel3"
        Me.btn_cancel3.Size = New System.Drawing.Size(84, 24)
        Me.btn_cancel3.TabIndex = 18
        Me.btn_cancel3.Text = "キャンセル"
        Me.btn_cancel3.UseVisualStyleBackColor = False
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(16, 190)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(120, 12)
        Me.Label2.TabIndex = 19
        Me.Label2.Text = "営業ランク"
        '
        'Label3
        '
        Me.Label3.Location = New System.Drawing.Point(16, 214)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(54, 12)
        Me.Label3.TabIndex = 20
        Me.Label3.Text = "ランク名"
        '
        'txt_rank_name
        '
        Me.txt_rank_name.Location = New System.Drawing.Point(76, 210)
        Me.txt_rank_name.Name = "txt_rank_name"
        Me.txt_rank_name.Size = New System.Drawing.Size(100, 19)
        Me.txt_rank_name.TabIndex = 21
        '
        'Label4
        '
        Me.Label4.Location = New System.Drawing.Point(16, 240)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(54, 12)
        Me.Label4.TabIndex = 22
        Me.Label4.Text = "説明"
        '
        'txt_explanation
        '
        Me.txt_explanation.Location = New System.Drawing.Point(76, 236)
        Me.txt_explanation.Name = "txt_explanation"
        Me.txt_explanation.Size = New System.Drawing.Size(200, 19)
        Me.txt_explanation.TabIndex = 23
        '
        'btn_regist
        '
        Me.btn_regist.BackColor = System.Drawing.Color.Gainsboro
        Me.btn_regist.Location = New System.Drawing.Point(296, 208)
        Me.btn_regist.Name = "btn_regist"
        Me.btn_regist.Size = New System.Drawing.Size(80, 24)
        Me.btn_regist.TabIndex = 24
        Me.btn_regist.Text = "登録"
        Me.btn_regist.UseVisualStyleBackColor = False
        '
        'btn_update
        '
        Me.btn_update.BackColor = System.Drawing.Color.Gainsboro
        Me.btn_update.Location = New System.Drawing.Point(384, 208)
        Me.btn_update.Name = "btn_update"
        Me.btn_update.Size = New System.Drawing.Size(80, 24)
        Me.btn_update.TabIndex = 25
        Me.btn_update.Text = "更新"
        Me.btn_update.UseVisualStyleBackColor = False
        '
        'btn_clear
        '
        Me.btn_clear.BackColor = System.Drawing.Color.Gainsboro
        Me.btn_clear.Location = New System.Drawing.Point(296, 234)
        Me.btn_clear.Name = "btn_clear"
        Me.btn_clear.Size = New System.Drawing.Size(80, 24)
        Me.btn_clear.TabIndex = 26
        Me.btn_clear.Text = "クリア"
        Me.btn_clear.UseVisualStyleBackColor = False
        '
        'dg_list
        '
        Me.dg_list.AllowUserToAddRows = False
        Me.dg_list.AllowUserToDeleteRows = False
        Me.dg_list.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dg_list.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.col_edit, Me.col_del, Me.col_rank_cd, Me.col_rank_name, Me.col_explanation, Me.col_ord, Me.col_up, Me.col_down})
        Me.dg_list.Location = New System.Drawing.Point(16, 266)
        Me.dg_list.Name = "dg_list"
        Me.dg_list.ReadOnly = True
        Me.dg_list.RowHeadersVisible = False
        Me.dg_list.RowTemplate.Height = 21
        Me.dg_list.Size = New System.Drawing.Size(464, 410)
        Me.dg_list.TabIndex = 27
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
        'col_rank_cd
        '
        Me.col_rank_cd.DataPropertyName = "RANK_CD"
        Me.col_rank_cd.HeaderText = "ランクコード"
        Me.col_rank_cd.Name = "col_rank_cd"
        Me.col_rank_cd.ReadOnly = True
        Me.col_rank_cd.Visible = False
        Me.col_rank_cd.Width = 60
        '
        'col_rank_name
        '
        Me.col_rank_name.DataPropertyName = "RANK_NAME"
        Me.col_rank_name.HeaderText = "ランク名"
        Me.col_rank_name.Name = "col_rank_name"
        Me.col_rank_name.ReadOnly = True
        Me.col_rank_name.Width = 100
        '
        'col_explanation
        '
        Me.col_explanation.DataPropertyName = "EXPLANATION"
        Me.col_explanation.HeaderText = "説明"
        Me.col_explanation.Name = "col_explanation"
        Me.col_explanation.ReadOnly = True
        Me.col_explanation.Width = 150
        '
        'col_ord
        '
        Me.col_ord.DataPropertyName = "ORD"
        Me.col_ord.HeaderText = "順序"
        Me.col_ord.Name = "col_ord"
        Me.col_ord.ReadOnly = True
        Me.col_ord.Visible = False
        Me.col_ord.Width = 40
        '
        'col_up
        '
        Me.col_up.HeaderText = "上へ"
        Me.col_up.Name = "col_up"
        Me.col_up.ReadOnly = True
        Me.col_up.Text = "▲"
        Me.col_up.UseColumnTextForButtonValue = True
        Me.col_up.Width = 45
        '
        'col_down
        '
        Me.col_down.HeaderText = "下へ"
        Me.col_down.Name = "col_down"
        Me.col_down.ReadOnly = True
        Me.col_down.Text = "▼"
        Me.col_down.UseColumnTextForButtonValue = True
        Me.col_down.Width = 45
        '
        'Label5
        '
        Me.Label5.Location = New System.Drawing.Point(496, 190)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(120, 12)
        Me.Label5.TabIndex = 28
        Me.Label5.Text = "お客様ランク"
        '
        'Label6
        '
        Me.Label6.Location = New System.Drawing.Point(496, 214)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(54, 12)
        Me.Label6.TabIndex = 29
        Me.Label6.Text = "ランク名"
        '
        'txt_customer_rank_name
        '
        Me.txt_customer_rank_name.Location = New System.Drawing.Point(556, 210)
        Me.txt_customer_rank_name.Name = "txt_customer_rank_name"
        Me.txt_customer_rank_name.Size = New System.Drawing.Size(100, 19)
        Me.txt_customer_rank_name.TabIndex = 30
        '
        'Label7
        '
        Me.Label7.Location = New System.Drawing.Point(496, 240)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(54, 12)
        Me.Label7.TabIndex = 31
        Me.Label7.Text = "説明"
        '
        'txt_customer_explanation
        '
        Me.txt_customer_explanation.Location = New System.Drawing.Point(556, 236)
        Me.txt_customer_explanation.Name = "txt_customer_explanation"
        Me.txt_customer_explanation.Size = New System.Drawing.Size(200, 19)
        Me.txt_customer_explanation.TabIndex = 32
        '
        'btn_customer_regist
        '
        Me.btn_customer_regist.BackColor = System.Drawing.Color.Gainsboro
        Me.btn_customer_regist.Location = New System.Drawing.Point(776, 208)
        Me.btn_customer_regist.Name = "btn_customer_regist"
        Me.btn_customer_regist.Size = New System.Drawing.Size(80, 24)
        Me.btn_customer_regist.TabIndex = 33
        Me.btn_customer_regist.Text = "登録"
        Me.btn_customer_regist.UseVisualStyleBackColor = False
        '
        'btn_customer_update
        '
        Me.btn_customer_update.BackColor = System.Drawing.Color.Gainsboro
        Me.btn_customer_update.Location = New System.Drawing.Point(864, 208)
        Me.btn_customer_update.Name = "btn_customer_update"
        Me.btn_customer_update.Size = New System.Drawing.Size(80, 24)
        Me.btn_customer_update.TabIndex = 34
        Me.btn_customer_update.Text = "更新"
        Me.btn_customer_update.UseVisualStyleBackColor = False
        '
        'btn_customer_clear
        '
        Me.btn_customer_clear.BackColor = System.Drawing.Color.Gainsboro
        Me.btn_customer_clear.Location = New System.Drawing.Point(776, 234)
        Me.btn_customer_clear.Name = "btn_customer_clear"
        Me.btn_customer_clear.Size = New System.Drawing.Size(80, 24)
        Me.btn_customer_clear.TabIndex = 35
        Me.btn_customer_clear.Text = "クリア"
        Me.btn_customer_clear.UseVisualStyleBackColor = False
        '
        'dg_customerRank
        '
        Me.dg_customerRank.AllowUserToAddRows = False
        Me.dg_customerRank.AllowUserToDeleteRows = False
        Me.dg_customerRank.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dg_customerRank.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.col_customer_edit, Me.col_customer_del, Me.col_customer_rank_cd, Me.col_customer_rank_name, Me.col_customer_explanation, Me.col_customer_ord, Me.col_customer_up, Me.col_customer_down})
        Me.dg_customerRank.Location = New System.Drawing.Point(496, 266)
        Me.dg_customerRank.Name = "dg_customerRank"
        Me.dg_customerRank.ReadOnly = True
        Me.dg_customerRank.RowHeadersVisible = False
        Me.dg_customerRank.RowTemplate.Height = 21
        Me.dg_customerRank.Size = New System.Drawing.Size(464, 410)
        Me.dg_customerRank.TabIndex = 36
        '
        'col_customer_edit
        '
        Me.col_customer_edit.HeaderText = "修正"
        Me.col_customer_edit.Name = "col_customer_edit"
        Me.col_customer_edit.ReadOnly = True
        Me.col_customer_edit.Text = "修正"
        Me.col_customer_edit.UseColumnTextForButtonValue = True
        Me.col_customer_edit.Width = 60
        '
        'col_customer_del
        '
        Me.col_customer_del.HeaderText = "削除"
        Me.col_customer_del.Name = "col_customer_del"
        Me.col_customer_del.ReadOnly = True
        Me.col_customer_del.Text = "削除"
        Me.col_customer_del.UseColumnTextForButtonValue = True
        Me.col_customer_del.Width = 60
        '
        'col_customer_rank_cd
        '
        Me.col_customer_rank_cd.DataPropertyName = "RANK_CD"
        Me.col_customer_rank_cd.HeaderText = "ランクコード"
        Me.col_customer_rank_cd.Name = "col_customer_rank_cd"
        Me.col_customer_rank_cd.ReadOnly = True
        Me.col_customer_rank_cd.Visible = False
        Me.col_customer_rank_cd.Width = 60
        '
        'col_customer_rank_name
        '
        Me.col_customer_rank_name.DataPropertyName = "RANK_NAME"
        Me.col_customer_rank_name.HeaderText = "ランク名"
        Me.col_customer_rank_name.Name = "col_customer_rank_name"
        Me.col_customer_rank_name.ReadOnly = True
        Me.col_customer_rank_name.Width = 100
        '
        'col_customer_explanation
        '
        Me.col_customer_explanation.DataPropertyName = "EXPLANATION"
        Me.col_customer_explanation.HeaderText = "説明"
        Me.col_customer_explanation.Name = "col_customer_explanation"
        Me.col_customer_explanation.ReadOnly = True
        Me.col_customer_explanation.Width = 150
        '
        'col_customer_ord
        '
        Me.col_customer_ord.DataPropertyName = "ORD"
        Me.col_customer_ord.HeaderText = "順序"
        Me.col_customer_ord.Name = "col_customer_ord"
        Me.col_customer_ord.ReadOnly = True
        Me.col_customer_ord.Visible = False
        Me.col_customer_ord.Width = 40
        '
        'col_customer_up
        '
        Me.col_customer_up.HeaderText = "上へ"
        Me.col_customer_up.Name = "col_customer_up"
        Me.col_customer_up.ReadOnly = True
        Me.col_customer_up.Text = "▲"
        Me.col_customer_up.UseColumnTextForButtonValue = True
        Me.col_customer_up.Width = 45
        '
        'col_customer_down
        '
        Me.col_customer_down.HeaderText = "下へ"
        Me.col_customer_down.Name = "col_customer_down"
        Me.col_customer_down.ReadOnly = True
        Me.col_customer_down.Text = "▼"
        Me.col_customer_down.UseColumnTextForButtonValue = True
        Me.col_customer_down.Width = 45
        '
        'frm_rank_manager
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(220, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(230, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(974, 724)
        Me.ControlBox = False
        Me.Controls.Add(Me.dg_customerRank)
        Me.Controls.Add(Me.btn_customer_clear)
        Me.Controls.Add(Me.btn_customer_update)
        Me.Controls.Add(Me.btn_customer_regist)
        Me.Controls.Add(Me.txt_customer_explanation)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.txt_customer_rank_name)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.dg_list)
        Me.Controls.Add(Me.btn_clear)
        Me.Controls.Add(Me.btn_update)
        Me.Controls.Add(Me.btn_regist)
        Me.Controls.Add(Me.txt_explanation)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.txt_rank_name)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.grp_attribute3)
        Me.Controls.Add(Me.grp_attribute2)
        Me.Controls.Add(Me.grp_attribute1)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.pic_rogo)
        Me.Controls.Add(Me.Button1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frm_rank_manager"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        CType(Me.pic_rogo, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dg_list, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dg_customerRank, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grp_attribute1.ResumeLayout(False)
        Me.grp_attribute1.PerformLayout()
        Me.grp_attribute2.ResumeLayout(False)
        Me.grp_attribute2.PerformLayout()
        Me.grp_attribute3.ResumeLayout(False)
        Me.grp_attribute3.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents pic_rogo As System.Windows.Forms.PictureBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents grp_attribute1 As System.Windows.Forms.GroupBox
    Friend WithEvents txt_attribute1 As System.Windows.Forms.TextBox
    Friend WithEvents btn_edit1 As System.Windows.Forms.Button
    Friend WithEvents btn_modify1 As System.Windows.Forms.Button
    Friend WithEvents btn_cancel1 As System.Windows.Forms.Button
    Friend WithEvents grp_attribute2 As System.Windows.Forms.GroupBox
    Friend WithEvents txt_attribute2 As System.Windows.Forms.TextBox
    Friend WithEvents btn_edit2 As System.Windows.Forms.Button
    Friend WithEvents btn_modify2 As System.Windows.Forms.Button
    Friend WithEvents btn_cancel2 As System.Windows.Forms.Button
    Friend WithEvents grp_attribute3 As System.Windows.Forms.GroupBox
    Friend WithEvents txt_attribute3 As System.Windows.Forms.TextBox
    Friend WithEvents btn_edit3 As System.Windows.Forms.Button
    Friend WithEvents btn_modify3 As System.Windows.Forms.Button
    Friend WithEvents btn_cancel3 As System.Windows.Forms.Button
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents txt_rank_name As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents txt_explanation As System.Windows.Forms.TextBox
    Friend WithEvents btn_regist As System.Windows.Forms.Button
    Friend WithEvents btn_update As System.Windows.Forms.Button
    Friend WithEvents btn_clear As System.Windows.Forms.Button
    Friend WithEvents dg_list As System.Windows.Forms.DataGridView
    Friend WithEvents col_edit As System.Windows.Forms.DataGridViewButtonColumn
    Friend WithEvents col_del As System.Windows.Forms.DataGridViewButtonColumn
    Friend WithEvents col_rank_cd As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents col_rank_name As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents col_explanation As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents col_ord As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents col_up As System.Windows.Forms.DataGridViewButtonColumn
    Friend WithEvents col_down As System.Windows.Forms.DataGridViewButtonColumn
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents txt_customer_rank_name As System.Windows.Forms.TextBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents txt_customer_explanation As System.Windows.Forms.TextBox
    Friend WithEvents btn_customer_regist As System.Windows.Forms.Button
    Friend WithEvents btn_customer_update As System.Windows.Forms.Button
    Friend WithEvents btn_customer_clear As System.Windows.Forms.Button
    Friend WithEvents dg_customerRank As System.Windows.Forms.DataGridView
    Friend WithEvents col_customer_edit As System.Windows.Forms.DataGridViewButtonColumn
    Friend WithEvents col_customer_del As System.Windows.Forms.DataGridViewButtonColumn
    Friend WithEvents col_customer_rank_cd As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents col_customer_rank_name As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents col_customer_explanation As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents col_customer_ord As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents col_customer_up As System.Windows.Forms.DataGridViewButtonColumn
    Friend WithEvents col_customer_down As System.Windows.Forms.DataGridViewButtonColumn
End Class
