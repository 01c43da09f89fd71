<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frm_group_manager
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
        Me.grp_edit = New System.Windows.Forms.GroupBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.txt_group_cd = New System.Windows.Forms.TextBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.txt_group_name = New System.Windows.Forms.TextBox
        Me.btn_regist = New System.Windows.Forms.Button
        Me.btn_update = New System.Windows.Forms.Button
        Me.btn_clear = New System.Windows.Forms.Button
        Me.dg_list = New System.Windows.Forms.DataGridView
        Me.col_edit = New System.Windows.Forms.DataGridViewButtonColumn
        Me.col_del = New System.Windows.Forms.DataGridViewButtonColumn
        Me.col_group_cd = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.col_group_name = New System.Windows.Forms.DataGridViewTextBoxColumn
        CType(Me.pic_rogo, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dg_list, System.ComponentModel.ISupportInitialize).BeginInit()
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
        Me.Label1.Text = "グループマスタ管理"
        '
        'grp_edit
        '
        Me.grp_edit.Controls.Add(Me.btn_clear)
        Me.grp_edit.Controls.Add(Me.btn_update)
        Me.grp_edit.Controls.Add(Me.btn_regist)
        Me.grp_edit.Controls.Add(Me.txt_group_name)
        Me.grp_edit.Controls.Add(Me.Label3)
        Me.grp_edit.Controls.Add(Me.txt_group_cd)
        Me.grp_edit.Controls.Add(Me.Label2)
        Me.grp_edit.Location = New System.Drawing.Point(16, 100)
        Me.grp_edit.Name = "grp_edit"
        Me.grp_edit.Size = New System.Drawing.Size(944, 56)
        Me.grp_edit.TabIndex = 4
        Me.grp_edit.TabStop = False
        Me.grp_edit.Text = "グループ情報"
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(8, 24)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(84, 12)
        Me.Label2.TabIndex = 5
        Me.Label2.Text = "グループコード"
        '
        'txt_group_cd
        '
        Me.txt_group_cd.Location = New System.Drawing.Point(98, 20)
        Me.txt_group_cd.Name = "txt_group_cd"
        Me.txt_group_cd.ReadOnly = True
        Me.txt_group_cd.Size = New System.Drawing.Size(60, 19)
        Me.txt_group_cd.TabIndex = 6
        '
        'Label3
        '
        Me.Label3.Location = New System.Drawing.Point(180, 24)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(64, 12)
        Me.Label3.TabIndex = 7
        Me.Label3.Text = "グループ名"
        '
        'txt_group_name
        '
        Me.txt_group_name.Location = New System.Drawing.Point(250, 20)
        Me.txt_group_name.Name = "txt_group_name"
        Me.txt_group_name.Size = New System.Drawing.Size(200, 19)
        Me.txt_group_name.TabIndex = 8
        '
        'btn_regist
        '
        Me.btn_regist.BackColor = System.Drawing.Color.Gainsboro
        Me.btn_regist.Location = New System.Drawing.Point(580, 18)
        Me.btn_regist.Name = "btn_regist"
        Me.btn_regist.Size = New System.Drawing.Size(110, 26)
        Me.btn_regist.TabIndex = 9
        Me.btn_regist.Text = "新規登録する"
        Me.btn_regist.UseVisualStyleBackColor = False
        '
        'btn_update
        '
        Me.btn_update.BackColor = System.Drawing.Color.Gainsboro
        Me.btn_update.Location = New System.Drawing.Point(700, 18)
        Me.btn_update.Name = "btn_update"
        Me.btn_update.Size = New System.Drawing.Size(110, 26)
        Me.btn_update.TabIndex = 10
        Me.btn_update.Text = "更新する"
        Me.btn_update.UseVisualStyleBackColor = False
        '
        'btn_clear
        '
        Me.btn_clear.BackColor = System.Drawing.Color.Gainsboro
        Me.btn_clear.Location = New System.Drawing.Point(820, 18)
        Me.btn_clear.Name = "btn_clear"
        Me.btn_clear.Size = New System.Drawing.Size(110, 26)
        Me.btn_clear.TabIndex = 11
        Me.btn_clear.Text = "クリア"
        Me.btn_clear.UseVisualStyleBackColor = False
        '
        'dg_list
        '
        Me.dg_list.AllowUserToAddRows = False
        Me.dg_list.AllowUserToDeleteRows = False
        Me.dg_list.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dg_list.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.col_edit, Me.col_del, Me.col_group_cd, Me.col_group_name})
        Me.dg_list.Location = New System.Drawing.Point(16, 168)
        Me.dg_list.Name = "dg_list"
        Me.dg_list.ReadOnly = True
        Me.dg_list.RowHeadersVisible = False
        Me.dg_list.RowTemplate.Height = 21
        Me.dg_list.Size = New System.Drawing.Size(600, 500)
        Me.dg_list.TabIndex = 12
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
        'col_group_cd
        '
        Me.col_group_cd.DataPropertyName = "GROUP_CD"
        Me.col_group_cd.HeaderText = "グループコード"
        Me.col_group_cd.Name = "col_group_cd"
        Me.col_group_cd.ReadOnly = True
        Me.col_group_cd.Width = 100
        '
        'col_group_name
        '
        Me.col_group_name.DataPropertyName = "GROUP_NAME"
        Me.col_group_name.HeaderText = "グループ名"
        Me.col_group_name.Name = "col_group_name"
        Me.col_group_name.ReadOnly = True
        Me.col_group_name.Width = 250
        '
        'frm_group_manager
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(220, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(230, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(974, 724)
        Me.ControlBox = False
        Me.Controls.Add(Me.dg_list)
        Me.Controls.Add(Me.grp_edit)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.pic_rogo)
        Me.Controls.Add(Me.Button1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frm_group_manager"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        CType(Me.pic_rogo, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dg_list, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grp_edit.ResumeLayout(False)
        Me.grp_edit.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents pic_rogo As System.Windows.Forms.PictureBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents grp_edit As System.Windows.Forms.GroupBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents txt_group_cd As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents txt_group_name As System.Windows.Forms.TextBox
    Friend WithEvents btn_regist As System.Windows.Forms.Button
    Friend WithEvents btn_update As System.Windows.Forms.Button
    Friend WithEvents btn_clear As System.Windows.Forms.Button
    Friend WithEvents dg_list As System.Windows.Forms.DataGridView
    Friend WithEvents col_edit As System.Windows.Forms.DataGridViewButtonColumn
    Friend WithEvents col_del As System.Windows.Forms.DataGridViewButtonColumn
    Friend WithEvents col_group_cd As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents col_group_name As System.Windows.Forms.DataGridViewTextBoxColumn
End Class
