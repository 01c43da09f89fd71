<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frm_layer_sample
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
        Me.btn_output = New System.Windows.Forms.Button
        Me.lbl_condition = New System.Windows.Forms.Label
        Me.dg_list = New System.Windows.Forms.DataGridView
        Me.col_layer = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.col_r = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.col_f = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.col_m = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.col_customer_name = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.col_count = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.col_show = New System.Windows.Forms.DataGridViewButtonColumn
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
        Me.Label1.Text = "サンプル層別事例"
        '
        'btn_output
        '
        Me.btn_output.BackColor = System.Drawing.Color.Gainsboro
        Me.btn_output.Location = New System.Drawing.Point(16, 100)
        Me.btn_output.Name = "btn_output"
        Me.btn_output.Size = New System.Drawing.Size(150, 28)
        Me.btn_output.TabIndex = 4
        Me.btn_output.Text = "Excel出力する"
        Me.btn_output.UseVisualStyleBackColor = False
        '
        'lbl_condition
        '
        Me.lbl_condition.BackColor = System.Drawing.Color.White
        Me.lbl_condition.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_condition.Location = New System.Drawing.Point(180, 104)
        Me.lbl_condition.Name = "lbl_condition"
        Me.lbl_condition.Size = New System.Drawing.Size(780, 19)
        Me.lbl_condition.TabIndex = 5
        Me.lbl_condition.Text = ""
        '
        'dg_list
        '
        Me.dg_list.AllowUserToAddRows = False
        Me.dg_list.AllowUserToDeleteRows = False
        Me.dg_list.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dg_list.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.col_layer, Me.col_r, Me.col_f, Me.col_m, Me.col_customer_name, Me.col_count, Me.col_show})
        Me.dg_list.Location = New System.Drawing.Point(16, 140)
        Me.dg_list.Name = "dg_list"
        Me.dg_list.ReadOnly = True
        Me.dg_list.RowHeadersVisible = False
        Me.dg_list.RowTemplate.Height = 21
        Me.dg_list.Size = New System.Drawing.Size(944, 520)
        Me.dg_list.TabIndex = 6
        '
        'col_layer
        '
        Me.col_layer.DataPropertyName = "LAYER"
        Me.col_layer.HeaderText = "層"
        Me.col_layer.Name = "col_layer"
        Me.col_layer.ReadOnly = True
        Me.col_layer.Width = 150
        '
        'col_r
        '
        Me.col_r.DataPropertyName = "R"
        Me.col_r.HeaderText = "R"
        Me.col_r.Name = "col_r"
        Me.col_r.ReadOnly = True
        Me.col_r.Width = 60
        '
        'col_f
        '
        Me.col_f.DataPropertyName = "F"
        Me.col_f.HeaderText = "F"
        Me.col_f.Name = "col_f"
        Me.col_f.ReadOnly = True
        Me.col_f.Width = 60
        '
        'col_m
        '
        Me.col_m.DataPropertyName = "M"
        Me.col_m.HeaderText = "M"
        Me.col_m.Name = "col_m"
        Me.col_m.ReadOnly = True
        Me.col_m.Width = 60
        '
        'col_customer_name
        '
        Me.col_customer_name.DataPropertyName = "CUSTOMER_NAME"
        Me.col_customer_name.HeaderText = "顧客層名"
        Me.col_customer_name.Name = "col_customer_name"
        Me.col_customer_name.ReadOnly = True
        Me.col_customer_name.Width = 200
        '
        'col_count
        '
        Me.col_count.DataPropertyName = "CNT"
        Me.col_count.HeaderText = "人数"
        Me.col_count.Name = "col_count"
        Me.col_count.ReadOnly = True
        Me.col_count.Width = 80
        '
        'col_show
        '
        Me.col_show.HeaderText = "一覧"
        Me.col_show.Name = "col_show"
        Me.col_show.ReadOnly = True
        Me.col_show.Text = "一覧表示"
        Me.col_show.UseColumnTextForButtonValue = True
        Me.col_show.Width = 80
        '
        'sfd_output
        '
        Me.sfd_output.Filter = "Excelファイル(*.xls)|*.xls"
        '
        'frm_layer_sample
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(974, 724)
        Me.ControlBox = False
        Me.Controls.Add(Me.dg_list)
        Me.Controls.Add(Me.lbl_condition)
        Me.Controls.Add(Me.btn_output)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.pic_rogo)
        Me.Controls.Add(Me.btn_back)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frm_layer_sample"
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
    Friend WithEvents btn_output As System.Windows.Forms.Button
    Friend WithEvents lbl_condition As System.Windows.Forms.Label
    Friend WithEvents dg_list As System.Windows.Forms.DataGridView
    Friend WithEvents col_layer As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents col_r As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents col_f As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents col_m As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents col_customer_name As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents col_count As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents col_show As System.Windows.Forms.DataGridViewButtonColumn
    Friend WithEvents sfd_output As System.Windows.Forms.SaveFileDialog
End Class
