<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frm_select_subcontractor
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
        Me.txt_name_kana = New System.Windows.Forms.TextBox
        Me.btn_search = New System.Windows.Forms.Button
        Me.dg_list = New System.Windows.Forms.DataGridView
        Me.col_subcontractor_cd = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.col_name = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.col_name_kana = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.col_phone = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.col_address1 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.btn_select = New System.Windows.Forms.Button
        Me.btn_cancel = New System.Windows.Forms.Button
        CType(Me.dg_list, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(12, 14)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(74, 12)
        Me.Label1.TabIndex = 1
        Me.Label1.Text = "業者名カナ"
        '
        'txt_name_kana
        '
        Me.txt_name_kana.Location = New System.Drawing.Point(92, 10)
        Me.txt_name_kana.Name = "txt_name_kana"
        Me.txt_name_kana.Size = New System.Drawing.Size(200, 19)
        Me.txt_name_kana.TabIndex = 2
        '
        'btn_search
        '
        Me.btn_search.BackColor = System.Drawing.Color.Gainsboro
        Me.btn_search.Location = New System.Drawing.Point(298, 10)
        Me.btn_search.Name = "btn_search"
        Me.btn_search.Size = New System.Drawing.Size(80, 22)
        Me.btn_search.TabIndex = 3
        Me.btn_search.Text = "検索"
        Me.btn_search.UseVisualStyleBackColor = False
        '
        'dg_list
        '
        Me.dg_list.AllowUserToAddRows = False
        Me.dg_list.AllowUserToDeleteRows = False
        Me.dg_list.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dg_list.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.col_subcontractor_cd, Me.col_name, Me.col_name_kana, Me.col_phone, Me.col_address1})
        Me.dg_list.Location = New System.Drawing.Point(12, 40)
        Me.dg_list.Name = "dg_list"
        Me.dg_list.ReadOnly = True
        Me.dg_list.RowHeadersVisible = False
        Me.dg_list.RowTemplate.Height = 21
        Me.dg_list.Size = New System.Drawing.Size(616, 260)
        Me.dg_list.TabIndex = 4
        '
        'col_subcontractor_cd
        '
        Me.col_subcontractor_cd.DataPropertyName = "SUBCONTRACTOR_CD"
        Me.col_subcontractor_cd.HeaderText = "業者コード"
        Me.col_subcontractor_cd.Name = "col_subcontractor_cd"
        Me.col_subcontractor_cd.ReadOnly = True
        Me.col_subcontractor_cd.Visible = False
        Me.col_subcontractor_cd.Width = 80
        '
        'col_name
        '
        Me.col_name.DataPropertyName = "NAME"
        Me.col_name.HeaderText = "業者名"
        Me.col_name.Name = "col_name"
        Me.col_name.ReadOnly = True
        Me.col_name.Width = 160
        '
        'col_name_kana
        '
        Me.col_name_kana.DataPropertyName = "NAME_KANA"
        Me.col_name_kana.HeaderText = "業者名カナ"
        Me.col_name_kana.Name = "col_name_kana"
        Me.col_name_kana.ReadOnly = True
        Me.col_name_kana.Width = 140
        '
        'col_phone
        '
        Me.col_phone.DataPropertyName = "PHONE"
        Me.col_phone.HeaderText = "電話番号"
        Me.col_phone.Name = "col_phone"
        Me.col_phone.ReadOnly = True
        Me.col_phone.Width = 110
        '
        'col_address1
        '
        Me.col_address1.DataPropertyName = "ADDRESS1"
        Me.col_address1.HeaderText = "住所"
        Me.col_address1.Name = "col_address1"
        Me.col_address1.ReadOnly = True
        Me.col_address1.Width = 180
        '
        'btn_select
        '
        Me.btn_select.BackColor = System.Drawing.Color.Gainsboro
        Me.btn_select.Location = New System.Drawing.Point(398, 316)
        Me.btn_select.Name = "btn_select"
        Me.btn_select.Size = New System.Drawing.Size(110, 28)
        Me.btn_select.TabIndex = 5
        Me.btn_select.Text = "選択する"
        Me.btn_select.UseVisualStyleBackColor = False
        '
        'btn_cancel
        '
        Me.btn_cancel.BackColor = System.Drawing.Color.Gainsboro
        Me.btn_cancel.Location = New System.Drawing.Point(518, 316)
        Me.btn_cancel.Name = "btn_cancel"
        Me.btn_cancel.Size = New System.Drawing.Size(110, 28)
        Me.btn_cancel.TabIndex = 6
        Me.btn_cancel.Text = "キャンセル"
        Me.btn_cancel.UseVisualStyleBackColor = False
        '
        'frm_select_subcontractor
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(200, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(640, 360)
        Me.Controls.Add(Me.btn_cancel)
        Me.Controls.Add(Me.btn_select)
        Me.Controls.Add(Me.dg_list)
        Me.Controls.Add(Me.btn_search)
        Me.Controls.Add(Me.txt_name_kana)
        Me.Controls.Add(Me.Label1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frm_select_subcontractor"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "協力業者選択"
        CType(Me.dg_list, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents txt_name_kana As System.Windows.Forms.TextBox
    Friend WithEvents btn_search As System.Windows.Forms.Button
    Friend WithEvents dg_list As System.Windows.Forms.DataGridView
    Friend WithEvents col_subcontractor_cd As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents col_name As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents col_name_kana As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents col_phone As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents col_address1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents btn_select As System.Windows.Forms.Button
    Friend WithEvents btn_cancel As System.Windows.Forms.Button
End Class
