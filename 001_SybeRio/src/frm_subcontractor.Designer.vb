<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frm_subcontractor
    Inherits System.Windows.Forms.Form

    'フォームがコンポーネントの一覧をクリーンアップするために dispose をオーバーライドします。
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Windows フォーム デザイナで必要です。
    Private components As System.ComponentModel.IContainer

    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents btn_regist As System.Windows.Forms.Button
    Friend WithEvents dg_subcontractor As System.Windows.Forms.DataGridView
    Friend WithEvents pic_rogo As System.Windows.Forms.PictureBox
    Friend WithEvents col_edit As System.Windows.Forms.DataGridViewButtonColumn
    Friend WithEvents col_del As System.Windows.Forms.DataGridViewButtonColumn
    Friend WithEvents col_subcontractor_cd As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents col_name As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents NAME_KANA As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column7 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column5 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column6 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Label1 As System.Windows.Forms.Label

    'メモ: 以下のプロシージャは Windows フォーム デザイナで必要です。
    'Windows フォーム デザイナを使用して変更できます。  
    'コード エディタを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle6 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle7 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle8 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle9 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Me.Button1 = New System.Windows.Forms.Button
        Me.Label1 = New System.Windows.Forms.Label
        Me.btn_regist = New System.Windows.Forms.Button
        Me.dg_subcontractor = New System.Windows.Forms.DataGridView
        Me.pic_rogo = New System.Windows.Forms.PictureBox
        Me.col_edit = New System.Windows.Forms.DataGridViewButtonColumn
        Me.col_del = New System.Windows.Forms.DataGridViewButtonColumn
        Me.col_subcontractor_cd = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.col_name = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.NAME_KANA = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Column7 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Column5 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Column6 = New System.Windows.Forms.DataGridViewTextBoxColumn
        CType(Me.dg_subcontractor, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pic_rogo, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Button1
        '
        Me.Button1.BackgroundImage = My.Resources.Resources.to_c
        Me.Button1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.Button1.Location = New System.Drawing.Point(16, 8)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(181, 34)
        Me.Button1.TabIndex = 2
        '
        'Label1
        '
        Me.Label1.Font = New System.Drawing.Font("MS UI Gothic", 15.75!, System.Drawing.FontStyle.Bold)
        Me.Label1.Location = New System.Drawing.Point(12, 67)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(174, 22)
        Me.Label1.TabIndex = 4
        Me.Label1.Text = "協力業者一覧"
        '
        'btn_regist
        '
        Me.btn_regist.BackColor = System.Drawing.Color.Gainsboro
        Me.btn_regist.Location = New System.Drawing.Point(16, 103)
        Me.btn_regist.Name = "btn_regist"
        Me.btn_regist.Size = New System.Drawing.Size(102, 24)
        Me.btn_regist.TabIndex = 7
        Me.btn_regist.Text = "新規作成する"
        Me.btn_regist.UseVisualStyleBackColor = False
        '
        'dg_subcontractor
        '
        Me.dg_subcontractor.AllowUserToAddRows = False
        Me.dg_subcontractor.AllowUserToDeleteRows = False
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle1.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle1.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        DataGridViewCellStyle1.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle1.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dg_subcontractor.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle1
        Me.dg_subcontractor.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dg_subcontractor.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.col_edit, Me.col_del, Me.col_subcontractor_cd, Me.col_name, Me.NAME_KANA, Me.Column7, Me.Column5, Me.Column6})
        Me.dg_subcontractor.Location = New System.Drawing.Point(16, 148)
        Me.dg_subcontractor.Name = "dg_subcontractor"
        Me.dg_subcontractor.ReadOnly = True
        Me.dg_subcontractor.RowHeadersVisible = False
        Me.dg_subcontractor.RowTemplate.Height = 21
        Me.dg_subcontractor.Size = New System.Drawing.Size(950, 511)
        Me.dg_subcontractor.TabIndex = 8
        '
        'pic_rogo
        '
        Me.pic_rogo.BackgroundImage = My.Resources.Resources.head_rogo_c
        Me.pic_rogo.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.pic_rogo.Location = New System.Drawing.Point(730, 0)
        Me.pic_rogo.Name = "pic_rogo"
        Me.pic_rogo.Size = New System.Drawing.Size(241, 44)
        Me.pic_rogo.TabIndex = 20
        Me.pic_rogo.TabStop = False
        '
        'col_edit
        '
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle2.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle2.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle2.NullValue = "修正"
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.Color.Black
        Me.col_edit.DefaultCellStyle = DataGridViewCellStyle2
        Me.col_edit.Frozen = True
        Me.col_edit.HeaderText = "修正"
        Me.col_edit.Name = "col_edit"
        Me.col_edit.ReadOnly = True
        Me.col_edit.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.col_edit.Width = 60
        '
        'col_del
        '
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle3.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle3.ForeColor = System.Drawing.Color.Red
        DataGridViewCellStyle3.NullValue = "削除"
        DataGridViewCellStyle3.SelectionBackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle3.SelectionForeColor = System.Drawing.Color.Red
        Me.col_del.DefaultCellStyle = DataGridViewCellStyle3
        Me.col_del.Frozen = True
        Me.col_del.HeaderText = "削除"
        Me.col_del.Name = "col_del"
        Me.col_del.ReadOnly = True
        Me.col_del.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.col_del.Width = 60
        '
        'col_subcontractor_cd
        '
        Me.col_subcontractor_cd.DataPropertyName = "SUBCONTRACTOR_CD"
        DataGridViewCellStyle4.BackColor = System.Drawing.Color.White
        DataGridViewCellStyle4.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle4.SelectionBackColor = System.Drawing.Color.White
        DataGridViewCellStyle4.SelectionForeColor = System.Drawing.Color.Black
        Me.col_subcontractor_cd.DefaultCellStyle = DataGridViewCellStyle4
        Me.col_subcontractor_cd.HeaderText = "協力業者コード"
        Me.col_subcontractor_cd.Name = "col_subcontractor_cd"
        Me.col_subcontractor_cd.ReadOnly = True
        Me.col_subcontractor_cd.Width = 110
        '
        'col_name
        '
        Me.col_name.DataPropertyName = "NAME"
        DataGridViewCellStyle5.BackColor = System.Drawing.Color.White
        DataGridViewCellStyle5.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle5.SelectionBackColor = System.Drawing.Color.White
        DataGridViewCellStyle5.SelectionForeColor = System.Drawing.Color.Black
        Me.col_name.DefaultCellStyle = DataGridViewCellStyle5
        Me.col_name.HeaderText = "協力業者名"
        Me.col_name.Name = "col_name"
        Me.col_name.ReadOnly = True
        Me.col_name.Width = 150
        '
        'NAME_KANA
        '
        Me.NAME_KANA.DataPropertyName = "NAME_KANA"
        DataGridViewCellStyle6.BackColor = System.Drawing.Color.White
        DataGridViewCellStyle6.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle6.SelectionBackColor = System.Drawing.Color.White
        DataGridViewCellStyle6.SelectionForeColor = System.Drawing.Color.Black
        Me.NAME_KANA.DefaultCellStyle = DataGridViewCellStyle6
        Me.NAME_KANA.HeaderText = "協力業者名（カナ）"
        Me.NAME_KANA.Name = "NAME_KANA"
        Me.NAME_KANA.ReadOnly = True
        Me.NAME_KANA.Width = 150
        '
        'Column7
        '
        Me.Column7.DataPropertyName = "PHONE"
        DataGridViewCellStyle7.BackColor = System.Drawing.Color.White
        DataGridViewCellStyle7.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle7.SelectionBackColor = System.Drawing.Color.White
        DataGridViewCellStyle7.SelectionForeColor = System.Drawing.Color.Black
        Me.Column7.DefaultCellStyle = DataGridViewCellStyle7
        Me.Column7.HeaderText = "電話番号"
        Me.Column7.Name = "Column7"
        Me.Column7.ReadOnly = True
        Me.Column7.Width = 80
        '
        'Column5
        '
        Me.Column5.DataPropertyName = "ZIP_CODE"
        DataGridViewCellStyle8.BackColor = System.Drawing.Color.White
        DataGridViewCellStyle8.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle8.SelectionBackColor = System.Drawing.Color.White
        DataGridViewCellStyle8.SelectionForeColor = System.Drawing.Color.Black
        Me.Column5.DefaultCellStyle = DataGridViewCellStyle8
        Me.Column5.HeaderText = "郵便番号"
        Me.Column5.Name = "Column5"
        Me.Column5.ReadOnly = True
        Me.Column5.Width = 80
        '
        'Column6
        '
        Me.Column6.DataPropertyName = "ADDRESS1"
        DataGridViewCellStyle9.BackColor = System.Drawing.Color.White
        DataGridViewCellStyle9.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle9.SelectionBackColor = System.Drawing.Color.White
        DataGridViewCellStyle9.SelectionForeColor = System.Drawing.Color.Black
        Me.Column6.DefaultCellStyle = DataGridViewCellStyle9
        Me.Column6.HeaderText = "住所"
        Me.Column6.Name = "Column6"
        Me.Column6.ReadOnly = True
        Me.Column6.Width = 400
        '
        'frm_subcontractor
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 12)
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(220, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(230, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(976, 720)
        Me.ControlBox = False
        Me.Controls.Add(Me.pic_rogo)
        Me.Controls.Add(Me.dg_subcontractor)
        Me.Controls.Add(Me.btn_regist)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.Button1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frm_subcontractor"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        CType(Me.dg_subcontractor, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pic_rogo, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

End Class
