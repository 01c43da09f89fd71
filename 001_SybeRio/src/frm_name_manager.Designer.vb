<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frm_name_manager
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
        Me.Label2 = New System.Windows.Forms.Label
        Me.cb_name = New System.Windows.Forms.ComboBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.txt_name = New System.Windows.Forms.TextBox
        Me.btn_regist = New System.Windows.Forms.Button
        Me.btn_update = New System.Windows.Forms.Button
        Me.btn_clear = New System.Windows.Forms.Button
        Me.dg_list = New System.Windows.Forms.DataGridView
        Me.col_edit = New System.Windows.Forms.DataGridViewButtonColumn
        Me.col_del = New System.Windows.Forms.DataGridViewButtonColumn
        Me.col_select_2nd = New System.Windows.Forms.DataGridViewButtonColumn
        Me.col_name = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.col_seq = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.lbl_parent_name = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.txt_second_name = New System.Windows.Forms.TextBox
        Me.btn_second_regist = New System.Windows.Forms.Button
        Me.dg_second = New System.Windows.Forms.DataGridView
        Me.col_second_edit = New System.Windows.Forms.DataGridViewButtonColumn
        Me.col_second_del = New System.Windows.Forms.DataGridViewButtonColumn
        Me.col_second_name = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.col_second_seq = New System.Windows.Forms.DataGridViewTextBoxColumn
        CType(Me.pic_rogo, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dg_list, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dg_second, System.ComponentModel.ISupportInitialize).BeginInit()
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
        Me.Label1.Text = "名称マスタ管理"
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(16, 104)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(64, 12)
        Me.Label2.TabIndex = 4
        Me.Label2.Text = "名称区分"
        '
        'cb_name
        '
        Me.cb_name.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cb_name.Location = New System.Drawing.Point(86, 100)
        Me.cb_name.Name = "cb_name"
        Me.cb_name.Size = New System.Drawing.Size(200, 20)
        Me.cb_name.TabIndex = 5
        '
        'Label3
        '
        Me.Label3.Location = New System.Drawing.Point(16, 134)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(64, 12)
        Me.Label3.TabIndex = 6
        Me.Label3.Text = "名称"
        '
        'txt_name
        '
        Me.txt_name.Location = New System.Drawing.Point(86, 130)
        Me.txt_name.Name = "txt_name"
        Me.txt_name.Size = New System.Drawing.Size(200, 19)
        Me.txt_name.TabIndex = 7
        '
        'btn_regist
        '
        Me.btn_regist.BackColor = System.Drawing.Color.Gainsboro
        Me.btn_regist.Location = New System.Drawing.Point(292, 130)
        Me.btn_regist.Name = "btn_regist"
        Me.btn_regist.Size = New System.Drawing.Size(90, 22)
        Me.btn_regist.TabIndex = 8
        Me.btn_regist.Text = "追加する"
        Me.btn_regist.UseVisualStyleBackColor = False
        '
        'btn_update
        '
        Me.btn_update.BackColor = System.Drawing.Color.Gainsboro
        Me.btn_update.Location = New System.Drawing.Point(388, 130)
        Me.btn_update.Name = "btn_update"
        Me.btn_update.Size = New System.Drawing.Size(90, 22)
        Me.btn_update.TabIndex = 9
        Me.btn_update.Text = "更新する"
        Me.btn_update.UseVisualStyleBackColor = False
        '
        'btn_clear
        '
        Me.btn_clear.BackColor = System.Drawing.Color.Gainsboro
        Me.btn_clear.Location = New System.Drawing.Point(484, 130)
        Me.btn_clear.Name = "btn_clear"
        Me.btn_clear.Size = New System.Drawing.Size(90, 22)
        Me.btn_clear.TabIndex = 10
        Me.btn_clear.Text = "クリア"
        Me.btn_clear.UseVisualStyleBackColor = False
        '
        'dg_list
        '
        Me.dg_list.AllowUserToAddRows = False
        Me.dg_list.AllowUserToDeleteRows = False
        Me.dg_list.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dg_list.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.col_edit, Me.col_del, Me.col_select_2nd, Me.col_name, Me.col_seq})
        Me.dg_list.Location = New System.Drawing.Point(16, 162)
        Me.dg_list.Name = "dg_list"
        Me.dg_list.ReadOnly = True
        Me.dg_list.RowHeadersVisible = False
        Me.dg_list.RowTemplate.Height = 21
        Me.dg_list.Size = New System.Drawing.Size(480, 510)
        Me.dg_list.TabIndex = 11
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
        'col_select_2nd
        '
        Me.col_select_2nd.HeaderText = "第二名称"
        Me.col_select_2nd.Name = "col_select_2nd"
        Me.col_select_2nd.ReadOnly = True
        Me.col_select_2nd.Text = "第二名称"
        Me.col_select_2nd.UseColumnTextForButtonValue = True
        Me.col_select_2nd.Width = 80
        '
        'col_name
        '
        Me.col_name.DataPropertyName = "NAME"
        Me.col_name.HeaderText = "名称"
        Me.col_name.Name = "col_name"
        Me.col_name.ReadOnly = True
        Me.col_name.Width = 200
        '
        'col_seq
        '
        Me.col_seq.DataPropertyName = "SEQ"
        Me.col_seq.HeaderText = "順序"
        Me.col_seq.Name = "col_seq"
        Me.col_seq.ReadOnly = True
        Me.col_seq.Visible = False
        Me.col_seq.Width = 60
        '
        'lbl_parent_name
        '
        Me.lbl_parent_name.BackColor = System.Drawing.Color.White
        Me.lbl_parent_name.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_parent_name.Location = New System.Drawing.Point(520, 100)
        Me.lbl_parent_name.Name = "lbl_parent_name"
        Me.lbl_parent_name.Size = New System.Drawing.Size(300, 19)
        Me.lbl_parent_name.TabIndex = 12
        Me.lbl_parent_name.Text = ""
        '
        'Label4
        '
        Me.Label4.Location = New System.Drawing.Point(520, 134)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(64, 12)
        Me.Label4.TabIndex = 13
        Me.Label4.Text = "第二名称"
        '
        'txt_second_name
        '
        Me.txt_second_name.Location = New System.Drawing.Point(590, 130)
        Me.txt_second_name.Name = "txt_second_name"
        Me.txt_second_name.Size = New System.Drawing.Size(200, 19)
        Me.txt_second_name.TabIndex = 14
        '
        'btn_second_regist
        '
        Me.btn_second_regist.BackColor = System.Drawing.Color.Gainsboro
        Me.btn_second_regist.Location = New System.Drawing.Point(796, 130)
        Me.btn_second_regist.Name = "btn_second_regist"
        Me.btn_second_regist.Size = New System.Drawing.Size(90, 22)
        Me.btn_second_regist.TabIndex = 15
        Me.btn_second_regist.Text = "追加する"
        Me.btn_second_regist.UseVisualStyleBackColor = False
        '
        'dg_second
        '
        Me.dg_second.AllowUserToAddRows = False
        Me.dg_second.AllowUserToDeleteRows = False
        Me.dg_second.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dg_second.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.col_second_edit, Me.col_second_del, Me.col_second_name, Me.col_second_seq})
        Me.dg_second.Location = New System.Drawing.Point(520, 162)
        Me.dg_second.Name = "dg_second"
        Me.dg_second.ReadOnly = True
        Me.dg_second.RowHeadersVisible = False
        Me.dg_second.RowTemplate.Height = 21
        Me.dg_second.Size = New System.Drawing.Size(440, 510)
        Me.dg_second.TabIndex = 16
        '
        'col_second_edit
        '
        Me.col_second_edit.HeaderText = "修正"
        Me.col_second_edit.Name = "col_second_edit"
        Me.col_second_edit.ReadOnly = True
        Me.col_second_edit.Text = "修正"
        Me.col_second_edit.UseColumnTextForButtonValue = True
        Me.col_second_edit.Width = 60
        '
        'col_second_del
        '
        Me.col_second_del.HeaderText = "削除"
        Me.col_second_del.Name = "col_second_del"
        Me.col_second_del.ReadOnly = True
        Me.col_second_del.Text = "削除"
        Me.col_second_del.UseColumnTextForButtonValue = True
        Me.col_second_del.Width = 60
        '
        'col_second_name
        '
        Me.col_second_name.DataPropertyName = "NAME"
        Me.col_second_name.HeaderText = "第二名称"
        Me.col_second_name.Name = "col_second_name"
        Me.col_second_name.ReadOnly = True
        Me.col_second_name.Width = 200
        '
        'col_second_seq
        '
        Me.col_second_seq.DataPropertyName = "SEQ"
        Me.col_second_seq.HeaderText = "順序"
        Me.col_second_seq.Name = "col_second_seq"
        Me.col_second_seq.ReadOnly = True
        Me.col_second_seq.Visible = False
        Me.col_second_seq.Width = 60
        '
        'frm_name_manager
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(220, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(230, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(974, 724)
        Me.ControlBox = False
        Me.Controls.Add(Me.dg_second)
        Me.Controls.Add(Me.btn_second_regist)
        Me.Controls.Add(Me.txt_second_name)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.lbl_parent_name)
        Me.Controls.Add(Me.dg_list)
        Me.Controls.Add(Me.btn_clear)
        Me.Controls.Add(Me.btn_update)
        Me.Controls.Add(Me.btn_regist)
        Me.Controls.Add(Me.txt_name)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.cb_name)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.pic_rogo)
        Me.Controls.Add(Me.Button1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frm_name_manager"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        CType(Me.pic_rogo, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dg_list, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dg_second, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents pic_rogo As System.Windows.Forms.PictureBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents cb_name As System.Windows.Forms.ComboBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents txt_name As System.Windows.Forms.TextBox
    Friend WithEvents btn_regist As System.Windows.Forms.Button
    Friend WithEvents btn_update As System.Windows.Forms.Button
    Friend WithEvents btn_clear As System.Windows.Forms.Button
    Friend WithEvents dg_list As System.Windows.Forms.DataGridView
    Friend WithEvents col_edit As System.Windows.Forms.DataGridViewButtonColumn
    Friend WithEvents col_del As System.Windows.Forms.DataGridViewButtonColumn
    Friend WithEvents col_select_2nd As System.Windows.Forms.DataGridViewButtonColumn
    Friend WithEvents col_name As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents col_seq As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents lbl_parent_name As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents txt_second_name As System.Windows.Forms.TextBox
    Friend WithEvents btn_second_regist As System.Windows.Forms.Button
    Friend WithEvents dg_second As System.Windows.Forms.DataGridView
    Friend WithEvents col_second_edit As System.Windows.Forms.DataGridViewButtonColumn
    Friend WithEvents col_second_del As System.Windows.Forms.DataGridViewButtonColumn
    Friend WithEvents col_second_name As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents col_second_seq As System.Windows.Forms.DataGridViewTextBoxColumn
End Class
