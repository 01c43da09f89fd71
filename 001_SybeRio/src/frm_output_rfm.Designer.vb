<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frm_output_rfm
    Inherits System.Windows.Forms.Form

    'フォームがコンポーネントの一覧をクリーンアップするために dispose をオーバーライドします。
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Windows フォーム デザイナーで必要です。
    Private components As System.ComponentModel.IContainer

    'メモ: 以下のプロシージャは Windows フォーム デザイナーで必要です。
    'Windows フォーム デザイナーを使用して変更できます。  
    'コード エディターを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.btn_close = New System.Windows.Forms.Button
        Me.btn_set_condition = New System.Windows.Forms.Button
        Me.btn_rfm_report = New System.Windows.Forms.Button
        Me.Label5 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.lbl_m_52 = New System.Windows.Forms.Label
        Me.lbl_m_53 = New System.Windows.Forms.Label
        Me.lbl_m_54 = New System.Windows.Forms.Label
        Me.lbl_m_55 = New System.Windows.Forms.Label
        Me.lbl_f_52 = New System.Windows.Forms.Label
        Me.lbl_month_2 = New System.Windows.Forms.Label
        Me.lbl_r_2 = New System.Windows.Forms.Label
        Me.lbl_month_3 = New System.Windows.Forms.Label
        Me.lbl_r_3 = New System.Windows.Forms.Label
        Me.lbl_month_4 = New System.Windows.Forms.Label
        Me.lbl_r_4 = New System.Windows.Forms.Label
        Me.lbl_f_55 = New System.Windows.Forms.Label
        Me.lbl_month_5 = New System.Windows.Forms.Label
        Me.lbl_r_5 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.SaveFDlg = New System.Windows.Forms.SaveFileDialog
        Me.lbl_m_51 = New System.Windows.Forms.Label
        Me.lbl_f_51 = New System.Windows.Forms.Label
        Me.lbl_month_1 = New System.Windows.Forms.Label
        Me.Label9 = New System.Windows.Forms.Label
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.Label17 = New System.Windows.Forms.Label
        Me.Label14 = New System.Windows.Forms.Label
        Me.Label16 = New System.Windows.Forms.Label
        Me.Label15 = New System.Windows.Forms.Label
        Me.Label6 = New System.Windows.Forms.Label
        Me.Label13 = New System.Windows.Forms.Label
        Me.Label12 = New System.Windows.Forms.Label
        Me.Label11 = New System.Windows.Forms.Label
        Me.Label10 = New System.Windows.Forms.Label
        Me.Label8 = New System.Windows.Forms.Label
        Me.Label7 = New System.Windows.Forms.Label
        Me.lbl_f_53 = New System.Windows.Forms.Label
        Me.lbl_f_54 = New System.Windows.Forms.Label
        Me.Panel1.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.SuspendLayout()
        '
        'btn_close
        '
        Me.btn_close.BackColor = System.Drawing.Color.Gainsboro
        Me.btn_close.Location = New System.Drawing.Point(553, 461)
        Me.btn_close.Name = "btn_close"
        Me.btn_close.Size = New System.Drawing.Size(123, 33)
        Me.btn_close.TabIndex = 4
        Me.btn_close.Text = "閉じる"
        Me.btn_close.UseVisualStyleBackColor = False
        '
        'btn_set_condition
        '
        Me.btn_set_condition.BackColor = System.Drawing.Color.Gainsboro
        Me.btn_set_condition.Location = New System.Drawing.Point(121, 461)
        Me.btn_set_condition.Name = "btn_set_condition"
        Me.btn_set_condition.Size = New System.Drawing.Size(123, 33)
        Me.btn_set_condition.TabIndex = 5
        Me.btn_set_condition.Text = "基準値の変更"
        Me.btn_set_condition.UseVisualStyleBackColor = False
        '
        'btn_rfm_report
        '
        Me.btn_rfm_report.BackColor = System.Drawing.Color.Gainsboro
        Me.btn_rfm_report.Location = New System.Drawing.Point(337, 461)
        Me.btn_rfm_report.Name = "btn_rfm_report"
        Me.btn_rfm_report.Size = New System.Drawing.Size(123, 33)
        Me.btn_rfm_report.TabIndex = 6
        Me.btn_rfm_report.Text = "RFM分析を行う"
        Me.btn_rfm_report.UseVisualStyleBackColor = False
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label5.Location = New System.Drawing.Point(24, 210)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(211, 15)
        Me.Label5.TabIndex = 102
        Me.Label5.Text = "基準値は下記の通りとなります。"
        '
        'Label4
        '
        Me.Label4.BackColor = System.Drawing.Color.FromArgb(CType(CType(239, Byte), Integer), CType(CType(148, Byte), Integer), CType(CType(229, Byte), Integer))
        Me.Label4.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 20.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label4.ForeColor = System.Drawing.Color.White
        Me.Label4.Location = New System.Drawing.Point(12, 9)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(767, 34)
        Me.Label4.TabIndex = 101
        Me.Label4.Text = "RFM分析"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_m_52
        '
        Me.lbl_m_52.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lbl_m_52.Location = New System.Drawing.Point(566, 392)
        Me.lbl_m_52.Name = "lbl_m_52"
        Me.lbl_m_52.Size = New System.Drawing.Size(150, 12)
        Me.lbl_m_52.TabIndex = 100
        Me.lbl_m_52.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lbl_m_53
        '
        Me.lbl_m_53.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lbl_m_53.Location = New System.Drawing.Point(566, 357)
        Me.lbl_m_53.Name = "lbl_m_53"
        Me.lbl_m_53.Size = New System.Drawing.Size(150, 12)
        Me.lbl_m_53.TabIndex = 99
        Me.lbl_m_53.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lbl_m_54
        '
        Me.lbl_m_54.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lbl_m_54.Location = New System.Drawing.Point(566, 322)
        Me.lbl_m_54.Name = "lbl_m_54"
        Me.lbl_m_54.Size = New System.Drawing.Size(150, 12)
        Me.lbl_m_54.TabIndex = 98
        Me.lbl_m_54.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lbl_m_55
        '
        Me.lbl_m_55.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lbl_m_55.Location = New System.Drawing.Point(566, 287)
        Me.lbl_m_55.Name = "lbl_m_55"
        Me.lbl_m_55.Size = New System.Drawing.Size(150, 12)
        Me.lbl_m_55.TabIndex = 97
        Me.lbl_m_55.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lbl_f_52
        '
        Me.lbl_f_52.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lbl_f_52.Location = New System.Drawing.Point(325, 392)
        Me.lbl_f_52.Name = "lbl_f_52"
        Me.lbl_f_52.Size = New System.Drawing.Size(100, 12)
        Me.lbl_f_52.TabIndex = 96
        Me.lbl_f_52.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lbl_month_2
        '
        Me.lbl_month_2.AutoSize = True
        Me.lbl_month_2.Location = New System.Drawing.Point(94, 392)
        Me.lbl_month_2.Name = "lbl_month_2"
        Me.lbl_month_2.Size = New System.Drawing.Size(0, 12)
        Me.lbl_month_2.TabIndex = 95
        Me.lbl_month_2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbl_r_2
        '
        Me.lbl_r_2.AutoSize = True
        Me.lbl_r_2.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lbl_r_2.Location = New System.Drawing.Point(41, 392)
        Me.lbl_r_2.Name = "lbl_r_2"
        Me.lbl_r_2.Size = New System.Drawing.Size(47, 12)
        Me.lbl_r_2.TabIndex = 94
        Me.lbl_r_2.Text = "ランク2："
        '
        'lbl_month_3
        '
        Me.lbl_month_3.AutoSize = True
        Me.lbl_month_3.Location = New System.Drawing.Point(94, 357)
        Me.lbl_month_3.Name = "lbl_month_3"
        Me.lbl_month_3.Size = New System.Drawing.Size(0, 12)
        Me.lbl_month_3.TabIndex = 93
        Me.lbl_month_3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbl_r_3
        '
        Me.lbl_r_3.AutoSize = True
        Me.lbl_r_3.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lbl_r_3.Location = New System.Drawing.Point(41, 357)
        Me.lbl_r_3.Name = "lbl_r_3"
        Me.lbl_r_3.Size = New System.Drawing.Size(47, 12)
        Me.lbl_r_3.TabIndex = 92
        Me.lbl_r_3.Text = "ランク3："
        '
        'lbl_month_4
        '
        Me.lbl_month_4.AutoSize = True
        Me.lbl_month_4.Location = New System.Drawing.Point(94, 322)
        Me.lbl_month_4.Name = "lbl_month_4"
        Me.lbl_month_4.Size = New System.Drawing.Size(0, 12)
        Me.lbl_month_4.TabIndex = 91
        Me.lbl_month_4.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbl_r_4
        '
        Me.lbl_r_4.AutoSize = True
        Me.lbl_r_4.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lbl_r_4.Location = New System.Drawing.Point(41, 322)
        Me.lbl_r_4.Name = "lbl_r_4"
        Me.lbl_r_4.Size = New System.Drawing.Size(47, 12)
        Me.lbl_r_4.TabIndex = 90
        Me.lbl_r_4.Text = "ランク4："
        '
        'lbl_f_55
        '
        Me.lbl_f_55.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lbl_f_55.Location = New System.Drawing.Point(325, 287)
        Me.lbl_f_55.Name = "lbl_f_55"
        Me.lbl_f_55.Size = New System.Drawing.Size(100, 12)
        Me.lbl_f_55.TabIndex = 87
        Me.lbl_f_55.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lbl_month_5
        '
        Me.lbl_month_5.AutoSize = True
        Me.lbl_month_5.Location = New System.Drawing.Point(94, 287)
        Me.lbl_month_5.Name = "lbl_month_5"
        Me.lbl_month_5.Size = New System.Drawing.Size(0, 12)
        Me.lbl_month_5.TabIndex = 86
        Me.lbl_month_5.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbl_r_5
        '
        Me.lbl_r_5.AutoSize = True
        Me.lbl_r_5.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lbl_r_5.Location = New System.Drawing.Point(41, 287)
        Me.lbl_r_5.Name = "lbl_r_5"
        Me.lbl_r_5.Size = New System.Drawing.Size(47, 12)
        Me.lbl_r_5.TabIndex = 85
        Me.lbl_r_5.Text = "ランク5："
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label3.Location = New System.Drawing.Point(585, 253)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(130, 15)
        Me.Label3.TabIndex = 84
        Me.Label3.Text = "（M）工事費の総額"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label2.Location = New System.Drawing.Point(322, 253)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(188, 15)
        Me.Label2.TabIndex = 83
        Me.Label2.Text = "（F）過去の工事の発注頻度"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label1.Location = New System.Drawing.Point(24, 253)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(197, 15)
        Me.Label1.TabIndex = 82
        Me.Label1.Text = "（R）最後の引渡日からの期間"
        '
        'SaveFDlg
        '
        Me.SaveFDlg.Filter = "Excel 97-2003ブック(*.xls)|*.xls"
        '
        'lbl_m_51
        '
        Me.lbl_m_51.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lbl_m_51.Location = New System.Drawing.Point(566, 427)
        Me.lbl_m_51.Name = "lbl_m_51"
        Me.lbl_m_51.Size = New System.Drawing.Size(150, 12)
        Me.lbl_m_51.TabIndex = 106
        Me.lbl_m_51.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lbl_f_51
        '
        Me.lbl_f_51.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lbl_f_51.Location = New System.Drawing.Point(325, 427)
        Me.lbl_f_51.Name = "lbl_f_51"
        Me.lbl_f_51.Size = New System.Drawing.Size(100, 12)
        Me.lbl_f_51.TabIndex = 105
        Me.lbl_f_51.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lbl_month_1
        '
        Me.lbl_month_1.AutoSize = True
        Me.lbl_month_1.Location = New System.Drawing.Point(94, 427)
        Me.lbl_month_1.Name = "lbl_month_1"
        Me.lbl_month_1.Size = New System.Drawing.Size(0, 12)
        Me.lbl_month_1.TabIndex = 104
        Me.lbl_month_1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label9.Location = New System.Drawing.Point(41, 427)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(47, 12)
        Me.Label9.TabIndex = 103
        Me.Label9.Text = "ランク1："
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Panel1.Controls.Add(Me.GroupBox1)
        Me.Panel1.Controls.Add(Me.Label6)
        Me.Panel1.Controls.Add(Me.Label13)
        Me.Panel1.Controls.Add(Me.Label12)
        Me.Panel1.Controls.Add(Me.Label11)
        Me.Panel1.Controls.Add(Me.Label10)
        Me.Panel1.Controls.Add(Me.Label8)
        Me.Panel1.Controls.Add(Me.Label7)
        Me.Panel1.Location = New System.Drawing.Point(-6, 52)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(799, 152)
        Me.Panel1.TabIndex = 108
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.Label17)
        Me.GroupBox1.Controls.Add(Me.Label14)
        Me.GroupBox1.Controls.Add(Me.Label16)
        Me.GroupBox1.Controls.Add(Me.Label15)
        Me.GroupBox1.Location = New System.Drawing.Point(498, 4)
        Me.GroupBox1.Margin = New System.Windows.Forms.Padding(0)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Padding = New System.Windows.Forms.Padding(0)
        Me.GroupBox1.Size = New System.Drawing.Size(287, 94)
        Me.GroupBox1.TabIndex = 117
        Me.GroupBox1.TabStop = False
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label17.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label17.ForeColor = System.Drawing.Color.Red
        Me.Label17.Location = New System.Drawing.Point(3, 28)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(262, 15)
        Me.Label17.TabIndex = 117
        Me.Label17.Text = "引渡完了日を入力する必要があります。"
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label14.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label14.ForeColor = System.Drawing.Color.Red
        Me.Label14.Location = New System.Drawing.Point(3, 9)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(161, 15)
        Me.Label14.TabIndex = 109
        Me.Label14.Text = "RFM分析を行うためには" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label16.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label16.ForeColor = System.Drawing.Color.Red
        Me.Label16.Location = New System.Drawing.Point(3, 70)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(201, 15)
        Me.Label16.TabIndex = 116
        Me.Label16.Text = "正しくデータが抽出されません。"
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label15.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label15.ForeColor = System.Drawing.Color.Red
        Me.Label15.Location = New System.Drawing.Point(3, 53)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(243, 15)
        Me.Label15.TabIndex = 115
        Me.Label15.Text = "引渡完了日が入力されてない場合は"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label6.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label6.Location = New System.Drawing.Point(27, 4)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(128, 15)
        Me.Label6.TabIndex = 118
        Me.Label6.Text = "RFM分析の使い方"
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label13.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label13.Location = New System.Drawing.Point(39, 129)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(336, 15)
        Me.Label13.TabIndex = 114
        Me.Label13.Text = "（例：ランクは５・４・３を使用してランク２・１を使用しない）"
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label12.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label12.Location = New System.Drawing.Point(39, 110)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(411, 15)
        Me.Label12.TabIndex = 113
        Me.Label12.Text = "ランクは５から設定します。ランクはすべて使用しなくても問題ありません。"
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label11.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label11.Location = New System.Drawing.Point(39, 82)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(317, 15)
        Me.Label11.TabIndex = 112
        Me.Label11.Text = "（M） 過去の工事費の総額をランク５から設定します。"
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label10.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label10.Location = New System.Drawing.Point(39, 63)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(329, 15)
        Me.Label10.TabIndex = 111
        Me.Label10.Text = "（F） 過去の工事の発注頻度をランク５から設定します。"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label8.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label8.Location = New System.Drawing.Point(39, 44)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(392, 15)
        Me.Label8.TabIndex = 110
        Me.Label8.Text = "（R） 最後の引渡日からの期間が近い順にランク５から設定します。"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label7.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label7.Location = New System.Drawing.Point(39, 25)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(269, 15)
        Me.Label7.TabIndex = 109
        Me.Label7.Text = "RFMごとに設定値に順位（ランク）があります。"
        '
        'lbl_f_53
        '
        Me.lbl_f_53.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lbl_f_53.Location = New System.Drawing.Point(325, 357)
        Me.lbl_f_53.Name = "lbl_f_53"
        Me.lbl_f_53.Size = New System.Drawing.Size(100, 12)
        Me.lbl_f_53.TabIndex = 89
        Me.lbl_f_53.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lbl_f_54
        '
        Me.lbl_f_54.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lbl_f_54.Location = New System.Drawing.Point(325, 322)
        Me.lbl_f_54.Name = "lbl_f_54"
        Me.lbl_f_54.Size = New System.Drawing.Size(100, 12)
        Me.lbl_f_54.TabIndex = 109
        Me.lbl_f_54.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'frm_output_rfm
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(790, 513)
        Me.Controls.Add(Me.lbl_f_53)
        Me.Controls.Add(Me.lbl_f_54)
        Me.Controls.Add(Me.lbl_m_51)
        Me.Controls.Add(Me.lbl_f_51)
        Me.Controls.Add(Me.lbl_month_1)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.lbl_m_52)
        Me.Controls.Add(Me.lbl_m_53)
        Me.Controls.Add(Me.lbl_m_54)
        Me.Controls.Add(Me.lbl_m_55)
        Me.Controls.Add(Me.lbl_f_52)
        Me.Controls.Add(Me.lbl_month_2)
        Me.Controls.Add(Me.lbl_r_2)
        Me.Controls.Add(Me.lbl_month_3)
        Me.Controls.Add(Me.lbl_r_3)
        Me.Controls.Add(Me.lbl_month_4)
        Me.Controls.Add(Me.lbl_r_4)
        Me.Controls.Add(Me.lbl_f_55)
        Me.Controls.Add(Me.lbl_month_5)
        Me.Controls.Add(Me.lbl_r_5)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.btn_rfm_report)
        Me.Controls.Add(Me.btn_set_condition)
        Me.Controls.Add(Me.btn_close)
        Me.Controls.Add(Me.Panel1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frm_output_rfm"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "RFM分析"
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents btn_close As System.Windows.Forms.Button
    Friend WithEvents Column1 As System.Windows.Forms.DataGridViewButtonColumn
    Friend WithEvents btn_set_condition As System.Windows.Forms.Button
    Friend WithEvents btn_rfm_report As System.Windows.Forms.Button
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents lbl_m_52 As System.Windows.Forms.Label
    Friend WithEvents lbl_m_53 As System.Windows.Forms.Label
    Friend WithEvents lbl_m_54 As System.Windows.Forms.Label
    Friend WithEvents lbl_m_55 As System.Windows.Forms.Label
    Friend WithEvents lbl_f_52 As System.Windows.Forms.Label
    Friend WithEvents lbl_month_2 As System.Windows.Forms.Label
    Friend WithEvents lbl_r_2 As System.Windows.Forms.Label
    Friend WithEvents lbl_month_3 As System.Windows.Forms.Label
    Friend WithEvents lbl_r_3 As System.Windows.Forms.Label
    Friend WithEvents lbl_month_4 As System.Windows.Forms.Label
    Friend WithEvents lbl_r_4 As System.Windows.Forms.Label
    Friend WithEvents lbl_f_55 As System.Windows.Forms.Label
    Friend WithEvents lbl_month_5 As System.Windows.Forms.Label
    Friend WithEvents lbl_r_5 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents SaveFDlg As System.Windows.Forms.SaveFileDialog
    Friend WithEvents lbl_m_51 As System.Windows.Forms.Label
    Friend WithEvents lbl_f_51 As System.Windows.Forms.Label
    Friend WithEvents lbl_month_1 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents lbl_f_53 As System.Windows.Forms.Label
    Friend WithEvents lbl_f_54 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label17 As System.Windows.Forms.Label
End Class
