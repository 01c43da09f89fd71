<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frm_business_history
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
        Me.Label1 = New System.Windows.Forms.Label
        Me.lbl_customer_name = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.lbl_customer_tel = New System.Windows.Forms.Label
        Me.dg_history = New System.Windows.Forms.DataGridView
        Me.col_history_edit = New System.Windows.Forms.DataGridViewButtonColumn
        Me.col_del = New System.Windows.Forms.DataGridViewButtonColumn
        Me.col_history_file = New System.Windows.Forms.DataGridViewButtonColumn
        Me.col_history_construction_name = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.col_construction_form = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.col_estimate_money = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.col_order_money = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.col_order_date = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.col_delivery_date = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.col_status_name = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.col_history_business_cd = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.col_status = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.btn_close = New System.Windows.Forms.Button
        CType(Me.dg_history, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(12, 14)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(54, 12)
        Me.Label1.TabIndex = 1
        Me.Label1.Text = "顧客名"
        '
        'lbl_customer_name
        '
        Me.lbl_customer_name.BackColor = System.Drawing.Color.White
        Me.lbl_customer_name.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_customer_name.Location = New System.Drawing.Point(72, 10)
        Me.lbl_customer_name.Name = "lbl_customer_name"
        Me.lbl_customer_name.Size = New System.Drawing.Size(200, 19)
        Me.lbl_customer_name.TabIndex = 2
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(300, 14)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(64, 12)
        Me.Label2.TabIndex = 3
        Me.Label2.Text = "電話番号"
        '
        'lbl_customer_tel
        '
        Me.lbl_customer_tel.BackColor = System.Drawing.Color.White
        Me.lbl_customer_tel.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_customer_tel.Location = New System.Drawing.Point(370, 10)
        Me.lbl_customer_tel.Name = "lbl_customer_tel"
        Me.lbl_customer_tel.Size = New System.Drawing.Size(150, 19)
        Me.lbl_customer_tel.TabIndex = 4
        '
        'dg_history
        '
        Me.dg_history.AllowUserToAddRows = False
        Me.dg_history.AllowUserToDeleteRows = False
        Me.dg_history.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dg_history.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.col_history_edit, Me.col_del, Me.col_history_file, Me.col_history_construction_name, Me.col_construction_form, Me.col_estimate_money, Me.col_order_money, Me.col_order_date, Me.col_delivery_date, Me.col_status_name, Me.col_history_business_cd, Me.col_status})
        Me.dg_history.Location = New System.Drawing.Point(12, 40)
        Me.dg_history.Name = "dg_history"
        Me.dg_history.ReadOnly = True
        Me.dg_history.RowHeadersVisible = False
        Me.dg_history.RowTemplate.Height = 21
        Me.dg_history.Size = New System.Drawing.Size(876, 320)
        Me.dg_history.TabIndex = 5
        '
        'col_history_edit
        '
        Me.col_history_edit.HeaderText = "営業情報確認"
        Me.col_history_edit.Name = "col_history_edit"
        Me.col_history_edit.ReadOnly = True
        Me.col_history_edit.Text = "確認"
        Me.col_history_edit.UseColumnTextForButtonValue = True
        Me.col_history_edit.Width = 90
        '
        'col_del
        '
        Me.col_del.HeaderText = "削除"
        Me.col_del.Name = "col_del"
        Me.col_del.ReadOnly = True
        Me.col_del.Text = "削除する"
        Me.col_del.UseColumnTextForButtonValue = True
        Me.col_del.Width = 60
        '
        'col_history_file
        '
        Me.col_history_file.HeaderText = "関連ファイル"
        Me.col_history_file.Name = "col_history_file"
        Me.col_history_file.ReadOnly = True
        Me.col_history_file.Text = "関連ファイル"
        Me.col_history_file.UseColumnTextForButtonValue = True
        Me.col_history_file.Width = 80
        '
        'col_history_construction_name
        '
        Me.col_history_construction_name.DataPropertyName = "CONSTRUCTION_NAME"
        Me.col_history_construction_name.HeaderText = "工事名"
        Me.col_history_construction_name.Name = "col_history_construction_name"
        Me.col_history_construction_name.ReadOnly = True
        Me.col_history_construction_name.Width = 180
        '
        'col_construction_form
        '
        Me.col_construction_form.DataPropertyName = "CONSTRUCTION_FORM"
        Me.col_construction_form.HeaderText = "工事形態"
        Me.col_construction_form.Name = "col_construction_form"
        Me.col_construction_form.ReadOnly = True
        Me.col_construction_form.Width = 100
        '
        'col_estimate_money
        '
        Me.col_estimate_money.DataPropertyName = "ESTIMATE_MONEY"
        Me.col_estimate_money.HeaderText = "見積金額"
        Me.col_estimate_money.Name = "col_estimate_money"
        Me.col_estimate_money.ReadOnly = True
        Me.col_estimate_money.Width = 95
        '
        'col_order_money
        '
        Me.col_order_money.DataPropertyName = "LAST_ORDER_MONEY"
        Me.col_order_money.HeaderText = "契約金額"
        Me.col_order_money.Name = "col_order_money"
        Me.col_order_money.ReadOnly = True
        Me.col_order_money.Width = 95
        '
        'col_order_date
        '
        Me.col_order_date.DataPropertyName = "ORDER_DATE"
        Me.col_order_date.HeaderText = "契約日"
        Me.col_order_date.Name = "col_order_date"
        Me.col_order_date.ReadOnly = True
        Me.col_order_date.Width = 80
        '
        'col_delivery_date
        '
        Me.col_delivery_date.DataPropertyName = "delivery_date"
        Me.col_delivery_date.HeaderText = "引渡日"
        Me.col_delivery_date.Name = "col_delivery_date"
        Me.col_delivery_date.ReadOnly = True
        Me.col_delivery_date.Width = 80
        '
        'col_status_name
        '
        Me.col_status_name.DataPropertyName = "STATUS_NAME"
        Me.col_status_name.HeaderText = "ステータス"
        Me.col_status_name.Name = "col_status_name"
        Me.col_status_name.ReadOnly = True
        Me.col_status_name.Width = 75
        '
        'col_history_business_cd
        '
        Me.col_history_business_cd.DataPropertyName = "BUSINESS_CD"
        Me.col_history_business_cd.HeaderText = "業務コード"
        Me.col_history_business_cd.Name = "col_history_business_cd"
        Me.col_history_business_cd.ReadOnly = True
        Me.col_history_business_cd.Visible = False
        Me.col_history_business_cd.Width = 100
        '
        'col_status
        '
        Me.col_status.DataPropertyName = "STATUS"
        Me.col_status.HeaderText = "ステータス"
        Me.col_status.Name = "col_status"
        Me.col_status.ReadOnly = True
        Me.col_status.Visible = False
        Me.col_status.Width = 100
        '
        'btn_close
        '
        Me.btn_close.BackColor = System.Drawing.Color.Gainsboro
        Me.btn_close.Location = New System.Drawing.Point(778, 378)
        Me.btn_close.Name = "btn_close"
        Me.btn_close.Size = New System.Drawing.Size(110, 28)
        Me.btn_close.TabIndex = 6
        Me.btn_close.Text = "閉じる"
        Me.btn_close.UseVisualStyleBackColor = False
        '
        'frm_business_history
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(200, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(900, 420)
        Me.Controls.Add(Me.btn_close)
        Me.Controls.Add(Me.dg_history)
        Me.Controls.Add(Me.lbl_customer_tel)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.lbl_customer_name)
        Me.Controls.Add(Me.Label1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frm_business_history"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "取引履歴一覧"
        CType(Me.dg_history, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents lbl_customer_name As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents lbl_customer_tel As System.Windows.Forms.Label
    Friend WithEvents dg_history As System.Windows.Forms.DataGridView
    Friend WithEvents col_history_edit As System.Windows.Forms.DataGridViewButtonColumn
    Friend WithEvents col_del As System.Windows.Forms.DataGridViewButtonColumn
    Friend WithEvents col_history_file As System.Windows.Forms.DataGridViewButtonColumn
    Friend WithEvents col_history_construction_name As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents col_construction_form As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents col_estimate_money As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents col_order_money As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents col_order_date As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents col_delivery_date As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents col_status_name As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents col_history_business_cd As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents col_status As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents btn_close As System.Windows.Forms.Button
End Class
