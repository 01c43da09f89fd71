<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frm_select_address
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
        Me.col_zip_code = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.col_todoufuken = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.col_sikucyouson = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.col_chimei = New System.Windows.Forms.DataGridViewTextBoxColumn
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
        Me.Label1.Text = "該当する住所が複数あります。住所を選択してください。"
        '
        'dg_list
        '
        Me.dg_list.AllowUserToAddRows = False
        Me.dg_list.AllowUserToDeleteRows = False
        Me.dg_list.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dg_list.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.col_zip_code, Me.col_todoufuken, Me.col_sikucyouson, Me.col_chimei})
        Me.dg_list.Location = New System.Drawing.Point(12, 32)
        Me.dg_list.Name = "dg_list"
        Me.dg_list.ReadOnly = True
        Me.dg_list.RowHeadersVisible = False
        Me.dg_list.RowTemplate.Height = 21
        Me.dg_list.Size = New System.Drawing.Size(536, 240)
        Me.dg_list.TabIndex = 2
        '
        'col_zip_code
        '
        Me.col_zip_code.DataPropertyName = "ZIP_CODE"
        Me.col_zip_code.HeaderText = "郵便番号"
        Me.col_zip_code.Name = "col_zip_code"
        Me.col_zip_code.ReadOnly = True
        Me.col_zip_code.Width = 80
        '
        'col_todoufuken
        '
        Me.col_todoufuken.DataPropertyName = "TODOUFUKEN"
        Me.col_todoufuken.HeaderText = "都道府県"
        Me.col_todoufuken.Name = "col_todoufuken"
        Me.col_todoufuken.ReadOnly = True
        Me.col_todoufuken.Width = 90
        '
        'col_sikucyouson
        '
        Me.col_sikucyouson.DataPropertyName = "SIKUCYOUSON"
        Me.col_sikucyouson.HeaderText = "市区町村"
        Me.col_sikucyouson.Name = "col_sikucyouson"
        Me.col_sikucyouson.ReadOnly = True
        Me.col_sikucyouson.Width = 150
        '
        'col_chimei
        '
        Me.col_chimei.DataPropertyName = "CHIMEI"
        Me.col_chimei.HeaderText = "町域"
        Me.col_chimei.Name = "col_chimei"
        Me.col_chimei.ReadOnly = True
        Me.col_chimei.Width = 190
        '
        'btn_select
        '
        Me.btn_select.BackColor = System.Drawing.Color.Gainsboro
        Me.btn_select.Location = New System.Drawing.Point(318, 286)
        Me.btn_select.Name = "btn_select"
        Me.btn_select.Size = New System.Drawing.Size(110, 28)
        Me.btn_select.TabIndex = 3
        Me.btn_select.Text = "選択する"
        Me.btn_select.UseVisualStyleBackColor = False
        '
        'btn_cancel
        '
        Me.btn_cancel.BackColor = System.Drawing.Color.Gainsboro
        Me.btn_cancel.Location = New System.Drawing.Point(438, 286)
        Me.btn_cancel.Name = "btn_cancel"
        Me.btn_cancel.Size = New System.Drawing.Size(110, 28)
        Me.btn_cancel.TabIndex = 4
        Me.btn_cancel.Text = "キャンセル"
        Me.btn_cancel.UseVisualStyleBackColor = False
        '
        'frm_select_address
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(200, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(560, 330)
        Me.Controls.Add(Me.btn_cancel)
        Me.Controls.Add(Me.btn_select)
        Me.Controls.Add(Me.dg_list)
        Me.Controls.Add(Me.Label1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frm_select_address"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "住所選択"
        CType(Me.dg_list, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents dg_list As System.Windows.Forms.DataGridView
    Friend WithEvents col_zip_code As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents col_todoufuken As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents col_sikucyouson As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents col_chimei As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents btn_select As System.Windows.Forms.Button
    Friend WithEvents btn_cancel As System.Windows.Forms.Button
End Class
