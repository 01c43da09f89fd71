<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frm_target_manager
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

    'Windows フォーム デザイナーで必要です。
    Private components As System.ComponentModel.IContainer

    'メモ: 以下のプロシージャは Windows フォーム デザイナーで必要です。
    'Windows フォーム デザイナーを使用して変更できます。
    'コード エディターを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle15 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle16 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle17 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle18 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle19 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle20 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle21 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle22 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle6 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle7 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle8 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle9 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle10 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle11 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle12 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle13 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle14 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle23 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle24 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle25 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle26 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle27 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle28 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle29 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle30 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Me.Button1 = New System.Windows.Forms.Button
        Me.pic_rogo = New System.Windows.Forms.PictureBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.btn_new = New System.Windows.Forms.Button
        Me.dg_list = New System.Windows.Forms.DataGridView
        Me.cb_year = New System.Windows.Forms.ComboBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.col_edit = New System.Windows.Forms.DataGridViewButtonColumn
        Me.col_del = New System.Windows.Forms.DataGridViewButtonColumn
        Me.col_group_name = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.col_name = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.col_year = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.col_gross4 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.col_gross5 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.col_gross6 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.col_gross7 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.col_gross8 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.col_gross9 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.col_gross10 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.col_gross11 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.col_gross12 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.col_gross1 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.col_gross2 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.col_gross3 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.col_sale4 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.col_sale5 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.col_sale6 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.col_sale7 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.col_sale8 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.col_sale9 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.col_sale10 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.col_sale11 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.col_sale12 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.col_sale1 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.col_sale2 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.col_sale3 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.col_group_cd = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.col_person_cd = New System.Windows.Forms.DataGridViewTextBoxColumn
        CType(Me.pic_rogo, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dg_list, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Button1
        '
        Me.Button1.BackgroundImage = My.Resources.Resources.to_c
        Me.Button1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.Button1.Location = New System.Drawing.Point(12, 12)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(183, 34)
        Me.Button1.TabIndex = 8
        '
        'pic_rogo
        '
        Me.pic_rogo.BackgroundImage = My.Resources.Resources.head_rogo_c
        Me.pic_rogo.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.pic_rogo.Location = New System.Drawing.Point(729, 2)
        Me.pic_rogo.Name = "pic_rogo"
        Me.pic_rogo.Size = New System.Drawing.Size(241, 44)
        Me.pic_rogo.TabIndex = 21
        Me.pic_rogo.TabStop = False
        '
        'Label1
        '
        Me.Label1.Font = New System.Drawing.Font("MS UI Gothic", 15.75!, System.Drawing.FontStyle.Bold)
        Me.Label1.Location = New System.Drawing.Point(12, 66)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(138, 21)
        Me.Label1.TabIndex = 22
        Me.Label1.Text = "目標一覧"
        '
        'btn_new
        '
        Me.btn_new.BackColor = System.Drawing.Color.Gainsboro
        Me.btn_new.Location = New System.Drawing.Point(16, 105)
        Me.btn_new.Name = "btn_new"
        Me.btn_new.Size = New System.Drawing.Size(102, 24)
        Me.btn_new.TabIndex = 23
        Me.btn_new.Text = "新規作成する"
        Me.btn_new.UseVisualStyleBackColor = False
        '
        'dg_list
        '
        Me.dg_list.AllowUserToAddRows = False
        Me.dg_list.AllowUserToDeleteRows = False
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle1.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle1.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        DataGridViewCellStyle1.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle1.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dg_list.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle1
        Me.dg_list.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dg_list.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.col_edit, Me.col_del, Me.col_group_name, Me.col_name, Me.col_year, Me.col_gross4, Me.col_gross5, Me.col_gross6, Me.col_gross7, Me.col_gross8, Me.col_gross9, Me.col_gross10, Me.col_gross11, Me.col_gross12, Me.col_gross1, Me.col_gross2, Me.col_gross3, Me.col_sale4, Me.col_sale5, Me.col_sale6, Me.col_sale7, Me.col_sale8, Me.col_sale9, Me.col_sale10, Me.col_sale11, Me.col_sale12, Me.col_sale1, Me.col_sale2, Me.col_sale3, Me.col_group_cd, Me.col_person_cd})
        Me.dg_list.Location = New System.Drawing.Point(12, 144)
        Me.dg_list.Name = "dg_list"
        Me.dg_list.ReadOnly = True
        Me.dg_list.RowHeadersVisible = False
        Me.dg_list.RowTemplate.Height = 21
        Me.dg_list.Size = New System.Drawing.Size(950, 511)
        Me.dg_list.TabIndex = 24
        '
        'cb_year
        '
        Me.cb_year.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cb_year.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cb_year.FormattingEnabled = True
        Me.cb_year.Items.AddRange(New Object() {"2007", "2008", "2009", "2010", "2011", "2012"})
        Me.cb_year.Location = New System.Drawing.Point(180, 108)
        Me.cb_year.Name = "cb_year"
        Me.cb_year.Size = New System.Drawing.Size(121, 24)
        Me.cb_year.TabIndex = 25
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(145, 111)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(29, 12)
        Me.Label2.TabIndex = 26
        Me.Label2.Text = "年度"
        '
        'col_edit
        '
        DataGridViewCellStyle15.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle15.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle15.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle15.NullValue = "修正"
        DataGridViewCellStyle15.SelectionBackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle15.SelectionForeColor = System.Drawing.Color.Black
        Me.col_edit.DefaultCellStyle = DataGridViewCellStyle15
        Me.col_edit.Frozen = True
        Me.col_edit.HeaderText = "修正"
        Me.col_edit.Name = "col_edit"
        Me.col_edit.ReadOnly = True
        Me.col_edit.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.col_edit.Text = ""
        Me.col_edit.Width = 60
        '
        'col_del
        '
        DataGridViewCellStyle16.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle16.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle16.ForeColor = System.Drawing.Color.Red
        DataGridViewCellStyle16.NullValue = "削除"
        DataGridViewCellStyle16.SelectionBackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle16.SelectionForeColor = System.Drawing.Color.Red
        Me.col_del.DefaultCellStyle = DataGridViewCellStyle16
        Me.col_del.Frozen = True
        Me.col_del.HeaderText = "削除"
        Me.col_del.Name = "col_del"
        Me.col_del.ReadOnly = True
        Me.col_del.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.col_del.Text = ""
        Me.col_del.Width = 60
        '
        'col_group_name
        '
        Me.col_group_name.DataPropertyName = "GROUP_NAME"
        DataGridViewCellStyle17.BackColor = System.Drawing.Color.White
        DataGridViewCellStyle17.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle17.SelectionBackColor = System.Drawing.Color.White
        DataGridViewCellStyle17.SelectionForeColor = System.Drawing.Color.Black
        Me.col_group_name.DefaultCellStyle = DataGridViewCellStyle17
        Me.col_group_name.Frozen = True
        Me.col_group_name.HeaderText = "グループ名"
        Me.col_group_name.Name = "col_group_name"
        Me.col_group_name.ReadOnly = True
        '
        'col_name
        '
        Me.col_name.DataPropertyName = "NAME"
        DataGridViewCellStyle18.BackColor = System.Drawing.Color.White
        DataGridViewCellStyle18.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle18.SelectionBackColor = System.Drawing.Color.White
        DataGridViewCellStyle18.SelectionForeColor = System.Drawing.Color.Black
        Me.col_name.DefaultCellStyle = DataGridViewCellStyle18
        Me.col_name.Frozen = True
        Me.col_name.HeaderText = "担当者名"
        Me.col_name.Name = "col_name"
        Me.col_name.ReadOnly = True
        '
        'col_year
        '
        Me.col_year.DataPropertyName = "TARGET_YEAR"
        DataGridViewCellStyle19.BackColor = System.Drawing.Color.White
        DataGridViewCellStyle19.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle19.SelectionBackColor = System.Drawing.Color.White
        DataGridViewCellStyle19.SelectionForeColor = System.Drawing.Color.Black
        Me.col_year.DefaultCellStyle = DataGridViewCellStyle19
        Me.col_year.HeaderText = "目標年度"
        Me.col_year.Name = "col_year"
        Me.col_year.ReadOnly = True
        Me.col_year.Width = 60
        '
        'col_gross4
        '
        Me.col_gross4.DataPropertyName = "GROSS_MARGIN_4"
        DataGridViewCellStyle20.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle20.BackColor = System.Drawing.Color.White
        DataGridViewCellStyle20.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle20.Format = "##,#0"
        DataGridViewCellStyle20.SelectionBackColor = System.Drawing.Color.White
        DataGridViewCellStyle20.SelectionForeColor = System.Drawing.Color.Black
        Me.col_gross4.DefaultCellStyle = DataGridViewCellStyle20
        Me.col_gross4.HeaderText = "粗利４月"
        Me.col_gross4.Name = "col_gross4"
        Me.col_gross4.ReadOnly = True
        Me.col_gross4.Width = 60
        '
        'col_gross5
        '
        Me.col_gross5.DataPropertyName = "GROSS_MARGIN_5"
        DataGridViewCellStyle21.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle21.BackColor = System.Drawing.Color.White
        DataGridViewCellStyle21.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle21.Format = "##,#0"
        DataGridViewCellStyle21.SelectionBackColor = System.Drawing.Color.White
        DataGridViewCellStyle21.SelectionForeColor = System.Drawing.Color.Black
        Me.col_gross5.DefaultCellStyle = DataGridViewCellStyle21
        Me.col_gross5.HeaderText = "粗利５月"
        Me.col_gross5.Name = "col_gross5"
        Me.col_gross5.ReadOnly = True
        Me.col_gross5.Width = 60
        '
        'col_gross6
        '
        Me.col_gross6.DataPropertyName = "GROSS_MARGIN_6"
        DataGridViewCellStyle22.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle22.BackColor = System.Drawing.Color.White
        DataGridViewCellStyle22.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle22.Format = "##,#0"
        DataGridViewCellStyle22.SelectionBackColor = System.Drawing.Color.White
        DataGridViewCellStyle22.SelectionForeColor = System.Drawing.Color.Black
        Me.col_gross6.DefaultCellStyle = DataGridViewCellStyle22
        Me.col_gross6.HeaderText = "粗利６月"
        Me.col_gross6.Name = "col_gross6"
        Me.col_gross6.ReadOnly = True
        Me.col_gross6.Width = 60
        '
        'col_gross7
        '
        Me.col_gross7.DataPropertyName = "GROSS_MARGIN_7"
        DataGridViewCellStyle6.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle6.BackColor = System.Drawing.Color.White
        DataGridViewCellStyle6.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle6.Format = "##,#0"
        DataGridViewCellStyle6.SelectionBackColor = System.Drawing.Color.White
        DataGridViewCellStyle6.SelectionForeColor = System.Drawing.Color.Black
        Me.col_gross7.DefaultCellStyle = DataGridViewCellStyle6
        Me.col_gross7.HeaderText = "粗利７月"
        Me.col_gross7.Name = "col_gross7"
        Me.col_gross7.ReadOnly = True
        Me.col_gross7.Width = 60
        '
        'col_gross8
        '
        Me.col_gross8.DataPropertyName = "GROSS_MARGIN_8"
        DataGridViewCellStyle7.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle7.BackColor = System.Drawing.Color.White
        DataGridViewCellStyle7.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle7.Format = "##,#0"
        DataGridViewCellStyle7.SelectionBackColor = System.Drawing.Color.White
        DataGridViewCellStyle7.SelectionForeColor = System.Drawing.Color.Black
        Me.col_gross8.DefaultCellStyle = DataGridViewCellStyle7
        Me.col_gross8.HeaderText = "粗利８月"
        Me.col_gross8.Name = "col_gross8"
        Me.col_gross8.ReadOnly = True
        Me.col_gross8.Width = 60
        '
        'col_gross9
        '
        Me.col_gross9.DataPropertyName = "GROSS_MARGIN_9"
        DataGridViewCellStyle8.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle8.BackColor = System.Drawing.Color.White
        DataGridViewCellStyle8.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle8.Format = "##,#0"
        DataGridViewCellStyle8.SelectionBackColor = System.Drawing.Color.White
        DataGridViewCellStyle8.SelectionForeColor = System.Drawing.Color.Black
        Me.col_gross9.DefaultCellStyle = DataGridViewCellStyle8
        Me.col_gross9.HeaderText = "粗利９月"
        Me.col_gross9.Name = "col_gross9"
        Me.col_gross9.ReadOnly = True
        Me.col_gross9.Width = 60
        '
        'col_gross10
        '
        Me.col_gross10.DataPropertyName = "GROSS_MARGIN_10"
        DataGridViewCellStyle9.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle9.BackColor = System.Drawing.Color.White
        DataGridViewCellStyle9.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle9.Format = "##,#0"
        DataGridViewCellStyle9.SelectionBackColor = System.Drawing.Color.White
        DataGridViewCellStyle9.SelectionForeColor = System.Drawing.Color.Black
        Me.col_gross10.DefaultCellStyle = DataGridViewCellStyle9
        Me.col_gross10.HeaderText = "粗利１０月"
        Me.col_gross10.Name = "col_gross10"
        Me.col_gross10.ReadOnly = True
        Me.col_gross10.Width = 65
        '
        'col_gross11
        '
        Me.col_gross11.DataPropertyName = "GROSS_MARGIN_11"
        DataGridViewCellStyle10.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle10.BackColor = System.Drawing.Color.White
        DataGridViewCellStyle10.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle10.Format = "##,#0"
        DataGridViewCellStyle10.SelectionBackColor = System.Drawing.Color.White
        DataGridViewCellStyle10.SelectionForeColor = System.Drawing.Color.Black
        Me.col_gross11.DefaultCellStyle = DataGridViewCellStyle10
        Me.col_gross11.HeaderText = "粗利１１月"
        Me.col_gross11.Name = "col_gross11"
        Me.col_gross11.ReadOnly = True
        Me.col_gross11.Width = 65
        '
        'col_gross12
        '
        Me.col_gross12.DataPropertyName = "GROSS_MARGIN_12"
        DataGridViewCellStyle11.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle11.BackColor = System.Drawing.Color.White
        DataGridViewCellStyle11.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle11.Format = "##,#0"
        DataGridViewCellStyle11.SelectionBackColor = System.Drawing.Color.White
        DataGridViewCellStyle11.SelectionForeColor = System.Drawing.Color.Black
        Me.col_gross12.DefaultCellStyle = DataGridViewCellStyle11
        Me.col_gross12.HeaderText = "粗利１２月"
        Me.col_gross12.Name = "col_gross12"
        Me.col_gross12.ReadOnly = True
        Me.col_gross12.Width = 65
        '
        'col_gross1
        '
        Me.col_gross1.DataPropertyName = "GROSS_MARGIN_1"
        DataGridViewCellStyle12.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle12.BackColor = System.Drawing.Color.White
        DataGridViewCellStyle12.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle12.Format = "##,#0"
        DataGridViewCellStyle12.SelectionBackColor = System.Drawing.Color.White
        DataGridViewCellStyle12.SelectionForeColor = System.Drawing.Color.Black
        Me.col_gross1.DefaultCellStyle = DataGridViewCellStyle12
        Me.col_gross1.HeaderText = "粗利１月"
        Me.col_gross1.Name = "col_gross1"
        Me.col_gross1.ReadOnly = True
        Me.col_gross1.Width = 60
        '
        'col_gross2
        '
        Me.col_gross2.DataPropertyName = "GROSS_MARGIN_2"
        DataGridViewCellStyle13.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle13.BackColor = System.Drawing.Color.White
        DataGridViewCellStyle13.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle13.Format = "##,#0"
        DataGridViewCellStyle13.SelectionBackColor = System.Drawing.Color.White
        DataGridViewCellStyle13.SelectionForeColor = System.Drawing.Color.Black
        Me.col_gross2.DefaultCellStyle = DataGridViewCellStyle13
        Me.col_gross2.HeaderText = "粗利２月"
        Me.col_gross2.Name = "col_gross2"
        Me.col_gross2.ReadOnly = True
        Me.col_gross2.Width = 60
        '
        'col_gross3
        '
        Me.col_gross3.DataPropertyName = "GROSS_MARGIN_3"
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle2.BackColor = System.Drawing.Color.White
        DataGridViewCellStyle2.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle2.Format = "##,#0"
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.Color.White
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.Color.Black
        Me.col_gross3.DefaultCellStyle = DataGridViewCellStyle2
        Me.col_gross3.HeaderText = "粗利３月"
        Me.col_gross3.Name = "col_gross3"
        Me.col_gross3.ReadOnly = True
        Me.col_gross3.Width = 60
        '
        'col_sale4
        '
        Me.col_sale4.DataPropertyName = "SALES_4"
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle3.BackColor = System.Drawing.Color.White
        DataGridViewCellStyle3.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle3.Format = "##,#0"
        DataGridViewCellStyle3.SelectionBackColor = System.Drawing.Color.White
        DataGridViewCellStyle3.SelectionForeColor = System.Drawing.Color.Black
        Me.col_sale4.DefaultCellStyle = DataGridViewCellStyle3
        Me.col_sale4.HeaderText = "売上４月"
        Me.col_sale4.Name = "col_sale4"
        Me.col_sale4.ReadOnly = True
        Me.col_sale4.Width = 60
        '
        'col_sale5
        '
        Me.col_sale5.DataPropertyName = "SALES_5"
        DataGridViewCellStyle4.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle4.BackColor = System.Drawing.Color.White
        DataGridViewCellStyle4.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle4.Format = "##,#0"
        DataGridViewCellStyle4.SelectionBackColor = System.Drawing.Color.White
        DataGridViewCellStyle4.SelectionForeColor = System.Drawing.Color.Black
        Me.col_sale5.DefaultCellStyle = DataGridViewCellStyle4
        Me.col_sale5.HeaderText = "売上５月"
        Me.col_sale5.Name = "col_sale5"
        Me.col_sale5.ReadOnly = True
        Me.col_sale5.Width = 60
        '
        'col_sale6
        '
        Me.col_sale6.DataPropertyName = "SALES_6"
        DataGridViewCellStyle5.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle5.BackColor = System.Drawing.Color.White
        DataGridViewCellStyle5.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle5.Format = "##,#0"
        DataGridViewCellStyle5.SelectionBackColor = System.Drawing.Color.White
        DataGridViewCellStyle5.SelectionForeColor = System.Drawing.Color.Black
        Me.col_sale6.DefaultCellStyle = DataGridViewCellStyle5
        Me.col_sale6.HeaderText = "売上６月"
        Me.col_sale6.Name = "col_sale6"
        Me.col_sale6.ReadOnly = True
        Me.col_sale6.Width = 60
        '
        'col_sale7
        '
        Me.col_sale7.DataPropertyName = "SALES_7"
        DataGridViewCellStyle14.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle14.BackColor = System.Drawing.Color.White
        DataGridViewCellStyle14.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle14.Format = "##,#0"
        DataGridViewCellStyle14.SelectionBackColor = System.Drawing.Color.White
        DataGridViewCellStyle14.SelectionForeColor = System.Drawing.Color.Black
        Me.col_sale7.DefaultCellStyle = DataGridViewCellStyle14
        Me.col_sale7.HeaderText = "売上７月"
        Me.col_sale7.Name = "col_sale7"
        Me.col_sale7.ReadOnly = True
        Me.col_sale7.Width = 60
        '
        'col_sale8
        '
        Me.col_sale8.DataPropertyName = "SALES_8"
        DataGridViewCellStyle23.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle23.BackColor = System.Drawing.Color.White
        DataGridViewCellStyle23.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle23.Format = "##,#0"
        DataGridViewCellStyle23.SelectionBackColor = System.Drawing.Color.White
        DataGridViewCellStyle23.SelectionForeColor = System.Drawing.Color.Black
        Me.col_sale8.DefaultCellStyle = DataGridViewCellStyle23
        Me.col_sale8.HeaderText = "売上８月"
        Me.col_sale8.Name = "col_sale8"
        Me.col_sale8.ReadOnly = True
        Me.col_sale8.Width = 60
        '
        'col_sale9
        '
        Me.col_sale9.DataPropertyName = "SALES_9"
        DataGridViewCellStyle24.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle24.BackColor = System.Drawing.Color.White
        DataGridViewCellStyle24.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle24.Format = "##,#0"
        DataGridViewCellStyle24.SelectionBackColor = System.Drawing.Color.White
        DataGridViewCellStyle24.SelectionForeColor = System.Drawing.Color.Black
        Me.col_sale9.DefaultCellStyle = DataGridViewCellStyle24
        Me.col_sale9.HeaderText = "売上９月"
        Me.col_sale9.Name = "col_sale9"
        Me.col_sale9.ReadOnly = True
        Me.col_sale9.Width = 60
        '
        'col_sale10
        '
        Me.col_sale10.DataPropertyName = "SALES_10"
        DataGridViewCellStyle25.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle25.BackColor = System.Drawing.Color.White
        DataGridViewCellStyle25.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle25.Format = "##,#0"
        DataGridViewCellStyle25.SelectionBackColor = System.Drawing.Color.White
        DataGridViewCellStyle25.SelectionForeColor = System.Drawing.Color.Black
        Me.col_sale10.DefaultCellStyle = DataGridViewCellStyle25
        Me.col_sale10.HeaderText = "売上１０月"
        Me.col_sale10.Name = "col_sale10"
        Me.col_sale10.ReadOnly = True
        Me.col_sale10.Width = 65
        '
        'col_sale11
        '
        Me.col_sale11.DataPropertyName = "SALES_11"
        DataGridViewCellStyle26.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle26.BackColor = System.Drawing.Color.White
        DataGridViewCellStyle26.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle26.Format = "##,#0"
        DataGridViewCellStyle26.SelectionBackColor = System.Drawing.Color.White
        DataGridViewCellStyle26.SelectionForeColor = System.Drawing.Color.Black
        Me.col_sale11.DefaultCellStyle = DataGridViewCellStyle26
        Me.col_sale11.HeaderText = "売上１１月"
        Me.col_sale11.Name = "col_sale11"
        Me.col_sale11.ReadOnly = True
        Me.col_sale11.Width = 65
        '
        'col_sale12
        '
        Me.col_sale12.DataPropertyName = "SALES_12"
        DataGridViewCellStyle27.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle27.BackColor = System.Drawing.Color.White
        DataGridViewCellStyle27.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle27.Format = "##,#0"
        DataGridViewCellStyle27.SelectionBackColor = System.Drawing.Color.White
        DataGridViewCellStyle27.SelectionForeColor = System.Drawing.Color.Black
        Me.col_sale12.DefaultCellStyle = DataGridViewCellStyle27
        Me.col_sale12.HeaderText = "売上１２月"
        Me.col_sale12.Name = "col_sale12"
        Me.col_sale12.ReadOnly = True
        Me.col_sale12.Width = 65
        '
        'col_sale1
        '
        Me.col_sale1.DataPropertyName = "SALES_1"
        DataGridViewCellStyle28.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle28.BackColor = System.Drawing.Color.White
        DataGridViewCellStyle28.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle28.Format = "##,#0"
        DataGridViewCellStyle28.SelectionBackColor = System.Drawing.Color.White
        DataGridViewCellStyle28.SelectionForeColor = System.Drawing.Color.Black
        Me.col_sale1.DefaultCellStyle = DataGridViewCellStyle28
        Me.col_sale1.HeaderText = "売上１月"
        Me.col_sale1.Name = "col_sale1"
        Me.col_sale1.ReadOnly = True
        Me.col_sale1.Width = 60
        '
        'col_sale2
        '
        Me.col_sale2.DataPropertyName = "SALES_2"
        DataGridViewCellStyle29.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle29.BackColor = System.Drawing.Color.White
        DataGridViewCellStyle29.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle29.Format = "##,#0"
        DataGridViewCellStyle29.SelectionBackColor = System.Drawing.Color.White
        DataGridViewCellStyle29.SelectionForeColor = System.Drawing.Color.Black
        Me.col_sale2.DefaultCellStyle = DataGridViewCellStyle29
        Me.col_sale2.HeaderText = "売上２月"
        Me.col_sale2.Name = "col_sale2"
        Me.col_sale2.ReadOnly = True
        Me.col_sale2.Width = 60
        '
        'col_sale3
        '
        Me.col_sale3.DataPropertyName = "SALES_3"
        DataGridViewCellStyle30.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle30.BackColor = System.Drawing.Color.White
        DataGridViewCellStyle30.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle30.Format = "##,#0"
        DataGridViewCellStyle30.SelectionBackColor = System.Drawing.Color.White
        DataGridViewCellStyle30.SelectionForeColor = System.Drawing.Color.Black
        Me.col_sale3.DefaultCellStyle = DataGridViewCellStyle30
        Me.col_sale3.HeaderText = "売上３月"
        Me.col_sale3.Name = "col_sale3"
        Me.col_sale3.ReadOnly = True
        Me.col_sale3.Width = 60
        '
        'col_group_cd
        '
        Me.col_group_cd.DataPropertyName = "GROUP_CD"
        Me.col_group_cd.HeaderText = "グループコード"
        Me.col_group_cd.Name = "col_group_cd"
        Me.col_group_cd.ReadOnly = True
        Me.col_group_cd.Visible = False
        '
        'col_person_cd
        '
        Me.col_person_cd.DataPropertyName = "PERSON_CD"
        Me.col_person_cd.HeaderText = "担当者コード"
        Me.col_person_cd.Name = "col_person_cd"
        Me.col_person_cd.ReadOnly = True
        Me.col_person_cd.Visible = False
        '
        'frm_target_manager
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(220, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(230, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(974, 724)
        Me.ControlBox = False
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.cb_year)
        Me.Controls.Add(Me.dg_list)
        Me.Controls.Add(Me.btn_new)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.pic_rogo)
        Me.Controls.Add(Me.Button1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frm_target_manager"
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
    Friend WithEvents btn_new As System.Windows.Forms.Button
    Friend WithEvents dg_list As System.Windows.Forms.DataGridView
    Friend WithEvents cb_year As System.Windows.Forms.ComboBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents col_edit As System.Windows.Forms.DataGridViewButtonColumn
    Friend WithEvents col_del As System.Windows.Forms.DataGridViewButtonColumn
    Friend WithEvents col_group_name As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents col_name As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents col_year As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents col_gross4 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents col_gross5 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents col_gross6 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents col_gross7 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents col_gross8 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents col_gross9 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents col_gross10 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents col_gross11 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents col_gross12 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents col_gross1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents col_gross2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents col_gross3 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents col_sale4 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents col_sale5 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents col_sale6 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents col_sale7 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents col_sale8 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents col_sale9 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents col_sale10 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents col_sale11 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents col_sale12 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents col_sale1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents col_sale2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents col_sale3 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents col_group_cd As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents col_person_cd As System.Windows.Forms.DataGridViewTextBoxColumn
End Class
