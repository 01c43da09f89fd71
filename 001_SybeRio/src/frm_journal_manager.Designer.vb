<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frm_journal_manager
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
        Me.btn_search = New System.Windows.Forms.Button
        Me.btn_clear_log = New System.Windows.Forms.Button
        Me.lbl_count = New System.Windows.Forms.Label
        Me.dg_list = New System.Windows.Forms.DataGridView
        Me.col_log_date = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.col_login_id = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.col_type = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.col_explanation = New System.Windows.Forms.DataGridViewTextBoxColumn
        CType(Me.pic_rogo, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dg_list, System.ComponentModel.ISupportInitialize).BeginInit()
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
        Me.Label1.Text = "ジャーナル管理"
        '
        'btn_search
        '
        Me.btn_search.BackColor = System.Drawing.Color.Gainsboro
        Me.btn_search.Location = New System.Drawing.Point(16, 100)
        Me.btn_search.Name = "btn_search"
        Me.btn_search.Size = New System.Drawing.Size(120, 28)
        Me.btn_search.TabIndex = 4
        Me.btn_search.Text = "表示する"
        Me.btn_search.UseVisualStyleBackColor = False
        '
        'btn_clear_log
        '
        Me.btn_clear_log.BackColor = System.Drawing.Color.Gainsboro
        Me.btn_clear_log.Location = New System.Drawing.Point(146, 100)
        Me.btn_clear_log.Name = "btn_clear_log"
        Me.btn_clear_log.Size = New System.Drawing.Size(150, 28)
        Me.btn_clear_log.TabIndex = 5
        Me.btn_clear_log.Text = "ジャーナルをクリア"
        Me.btn_clear_log.UseVisualStyleBackColor = False
        '
        'lbl_count
        '
        Me.lbl_count.Location = New System.Drawing.Point(760, 108)
        Me.lbl_count.Name = "lbl_count"
        Me.lbl_count.Size = New System.Drawing.Size(200, 12)
        Me.lbl_count.TabIndex = 6
        Me.lbl_count.Text = ""
        '
        'dg_list
        '
        Me.dg_list.AllowUserToAddRows = False
        Me.dg_list.AllowUserToDeleteRows = False
        Me.dg_list.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dg_list.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.col_log_date, Me.col_login_id, Me.col_type, Me.col_explanation})
        Me.dg_list.Location = New System.Drawing.Point(16, 140)
        Me.dg_list.Name = "dg_list"
        Me.dg_list.ReadOnly = True
        Me.dg_list.RowHeadersVisible = False
        Me.dg_list.RowTemplate.Height = 21
        Me.dg_list.Size = New System.Drawing.Size(944, 540)
        Me.dg_list.TabIndex = 7
        '
        'col_log_date
        '
        Me.col_log_date.DataPropertyName = "LOG_DATE"
        Me.col_log_date.HeaderText = "日時"
        Me.col_log_date.Name = "col_log_date"
        Me.col_log_date.ReadOnly = True
        Me.col_log_date.Width = 150
        '
        'col_login_id
        '
        Me.col_login_id.DataPropertyName = "LOGIN_ID"
        Me.col_login_id.HeaderText = "ユーザID"
        Me.col_login_id.Name = "col_login_id"
        Me.col_login_id.ReadOnly = True
        Me.col_login_id.Width = 120
        '
        'col_type
        '
        Me.col_type.DataPropertyName = "TYPE"
        Me.col_type.HeaderText = "種別"
        Me.col_type.Name = "col_type"
        Me.col_type.ReadOnly = True
        Me.col_type.Width = 120
        '
        'col_explanation
        '
        Me.col_explanation.DataPropertyName = "EXPLANATION"
        Me.col_explanation.HeaderText = "内容"
        Me.col_explanation.Name = "col_explanation"
        Me.col_explanation.ReadOnly = True
        Me.col_explanation.Width = 520
        '
        'frm_journal_manager
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(220, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(230, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(974, 724)
        Me.ControlBox = False
        Me.Controls.Add(Me.dg_list)
        Me.Controls.Add(Me.lbl_count)
        Me.Controls.Add(Me.btn_clear_log)
        Me.Controls.Add(Me.btn_search)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.pic_rogo)
        Me.Controls.Add(Me.Button1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frm_journal_manager"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        CType(Me.pic_rogo, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dg_list, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents pic_rogo As System.Windows.Forms.PictureBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents btn_search As System.Windows.Forms.Button
    Friend WithEvents btn_clear_log As System.Windows.Forms.Button
    Friend WithEvents lbl_count As System.Windows.Forms.Label
    Friend WithEvents dg_list As System.Windows.Forms.DataGridView
    Friend WithEvents col_log_date As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents col_login_id As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents col_type As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents col_explanation As System.Windows.Forms.DataGridViewTextBoxColumn
End Class
