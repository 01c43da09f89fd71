<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frm_select_house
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
        Me.dg_list = New System.Windows.Forms.DataGridView
        Me.col_house_cd = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.col_house_name = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.col_zip_code = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.col_address1 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.col_address2 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.col_phone = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.btn_select = New System.Windows.Forms.Button
        Me.btn_cancel = New System.Windows.Forms.Button
        CType(Me.dg_list, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(12, 12)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(400, 12)
        Me.Label1.TabIndex = 1
        Me.Label1.Text = "物件が複数あります。一覧から選択してください。"
        '
        'dg_list
        '
        Me.dg_list.AllowUserToAddRows = False
        Me.dg_list.AllowUserToDeleteRows = False
        Me.dg_list.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dg_list.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.col_house_cd, Me.col_house_name, Me.col_zip_code, Me.col_address1, Me.col_address2, Me.col_phone})
        Me.dg_list.Location = New System.Drawing.Point(12, 34)
        Me.dg_list.Name = "dg_list"
        Me.dg_list.ReadOnly = True
        Me.dg_list.RowHeadersVisible = False
        Me.dg_list.RowTemplate.Height = 21
        Me.dg_list.Size = New System.Drawing.Size(756, 290)
        Me.dg_list.TabIndex = 2
        '
        'col_house_cd
        '
        Me.col_house_cd.DataPropertyName = "HOUSE_CD"
        Me.col_house_cd.HeaderText = "物件コード"
        Me.col_house_cd.Name = "col_house_cd"
        Me.col_house_cd.ReadOnly = True
        Me.col_house_cd.Visible = False
        Me.col_house_cd.Width = 70
        '
        'col_house_name
        '
        Me.col_house_name.DataPropertyName = "HOUSE_NAME"
        Me.col_house_name.HeaderText = "物件名"
        Me.col_house_name.Name = "col_house_name"
        Me.col_house_name.ReadOnly = True
        Me.col_house_name.Width = 180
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
        Me.col_address1.DataPropertyName = "ADDRESS"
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
        'btn_select
        '
        Me.btn_select.BackColor = System.Drawing.Color.Gainsboro
        Me.btn_select.Location = New System.Drawing.Point(538, 338)
        Me.btn_select.Name = "btn_select"
        Me.btn_select.Size = New System.Drawing.Size(110, 28)
        Me.btn_select.TabIndex = 3
        Me.btn_select.Text = "選択する"
        Me.btn_select.UseVisualStyleBackColor = False
        '
        'btn_cancel
        '
        Me.btn_cancel.BackColor = System.Drawing.Color.Gainsboro
        Me.btn_cancel.Location = New System.Drawing.Point(658, 338)
        Me.btn_cancel.Name = "btn_cancel"
        Me.btn_cancel.Size = New System.Drawing.Size(110, 28)
        Me.btn_cancel.TabIndex = 4
        Me.btn_cancel.Text = "キャンセル"
        Me.btn_cancel.UseVisualStyleBackColor = False
        '
        'frm_select_house
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(780, 380)
        Me.Controls.Add(Me.btn_cancel)
        Me.Controls.Add(Me.btn_select)
        Me.Controls.Add(Me.dg_list)
        Me.Controls.Add(Me.Label1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frm_select_house"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "物件選択"
        CType(Me.dg_list, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents dg_list As System.Windows.Forms.DataGridView
    Friend WithEvents col_house_cd As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents col_house_name As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents col_zip_code As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents col_address1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents col_address2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents col_phone As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents btn_select As System.Windows.Forms.Button
    Friend WithEvents btn_cancel As System.Windows.Forms.Button
End Class
