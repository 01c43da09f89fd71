<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frm_set_rfm_condition
    Inherits System.Windows.Forms.Form

    'Form は Dispose をオーバーライドしてコンポーネントの一覧をクリーンアップします。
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
        Me.btn_close = New System.Windows.Forms.Button()
        Me.btn_set_condition = New System.Windows.Forms.Button()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.lbl_r_5 = New System.Windows.Forms.Label()
        Me.cmb_month_5 = New System.Windows.Forms.ComboBox()
        Me.lbl_year_5 = New System.Windows.Forms.Label()
        Me.cmb_year_5 = New System.Windows.Forms.ComboBox()
        Me.lbl_month_5 = New System.Windows.Forms.Label()
        Me.lbl_f_55 = New System.Windows.Forms.Label()
        Me.lbl_f_54 = New System.Windows.Forms.Label()
        Me.lbl_f_53 = New System.Windows.Forms.Label()
        Me.cmb_month_4 = New System.Windows.Forms.ComboBox()
        Me.lbl_year_4 = New System.Windows.Forms.Label()
        Me.cmb_year_4 = New System.Windows.Forms.ComboBox()
        Me.lbl_month_4 = New System.Windows.Forms.Label()
        Me.lbl_r_4 = New System.Windows.Forms.Label()
        Me.cmb_month_3 = New System.Windows.Forms.ComboBox()
        Me.lbl_year_3 = New System.Windows.Forms.Label()
        Me.cmb_year_3 = New System.Windows.Forms.ComboBox()
        Me.lbl_month_3 = New System.Windows.Forms.Label()
        Me.lbl_r_3 = New System.Windows.Forms.Label()
        Me.cmb_month_2 = New System.Windows.Forms.ComboBox()
        Me.lbl_year_2 = New System.Windows.Forms.Label()
        Me.cmb_year_2 = New System.Windows.Forms.ComboBox()
        Me.lbl_month_2 = New System.Windows.Forms.Label()
        Me.lbl_r_2 = New System.Windows.Forms.Label()
        Me.lbl_f_52 = New System.Windows.Forms.Label()
        Me.lbl_m_52 = New System.Windows.Forms.Label()
        Me.lbl_m_53 = New System.Windows.Forms.Label()
        Me.lbl_m_54 = New System.Windows.Forms.Label()
        Me.lbl_m_55 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.cmb_month_1 = New System.Windows.Forms.ComboBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.cmb_year_1 = New System.Windows.Forms.ComboBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.txt_m_money_1 = New SybeRio.LimitTextBox()
        Me.txt_f_num_1 = New SybeRio.LimitTextBox()
        Me.txt_m_money_2 = New SybeRio.LimitTextBox()
        Me.txt_m_money_3 = New SybeRio.LimitTextBox()
        Me.txt_m_money_4 = New SybeRio.LimitTextBox()
        Me.txt_m_money_5 = New SybeRio.LimitTextBox()
        Me.txt_f_num_2 = New SybeRio.LimitTextBox()
        Me.txt_f_num_3 = New SybeRio.LimitTextBox()
        Me.txt_f_num_4 = New SybeRio.LimitTextBox()
        Me.txt_f_num_5 = New SybeRio.LimitTextBox()
        Me.Panel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'btn_close
        '
        Me.btn_close.BackColor = System.Drawing.Color.Gainsboro
        Me.btn_close.Location = New System.Drawing.Point(203, 447)
        Me.btn_close.Name = "btn_close"
        Me.btn_close.Size = New System.Drawing.Size(123, 33)
        Me.btn_close.TabIndex = 26
        Me.btn_close.Text = "戻る"
        Me.btn_close.UseVisualStyleBackColor = False
        '
        'btn_set_condition
        '
        Me.btn_set_condition.BackColor = System.Drawing.Color.Gainsboro
        Me.btn_set_condition.Location = New System.Drawing.Point(507, 447)
        Me.btn_set_condition.Name = "btn_set_condition"
        Me.btn_set_condition.Size = New System.Drawing.Size(123, 33)
        Me.btn_set_condition.TabIndex = 25
        Me.btn_set_condition.Text = "設定する"
        Me.btn_set_condition.UseVisualStyleBackColor = False
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label1.Location = New System.Drawing.Point(17, 219)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(197, 15)
        Me.Label1.TabIndex = 8
        Me.Label1.Text = "（R）最後の引渡日からの期間"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label2.Location = New System.Drawing.Point(323, 219)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(188, 15)
        Me.Label2.TabIndex = 9
        Me.Label2.Text = "（F）過去の工事の発注頻度"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label3.Location = New System.Drawing.Point(622, 219)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(130, 15)
        Me.Label3.TabIndex = 10
        Me.Label3.Text = "（M）工事費の総額"
        '
        'lbl_r_5
        '
        Me.lbl_r_5.AutoSize = True
        Me.lbl_r_5.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lbl_r_5.Location = New System.Drawing.Point(34, 253)
        Me.lbl_r_5.Name = "lbl_r_5"
        Me.lbl_r_5.Size = New System.Drawing.Size(47, 12)
        Me.lbl_r_5.TabIndex = 13
        Me.lbl_r_5.Text = "ランク5："
        '
        'cmb_month_5
        '
        Me.cmb_month_5.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmb_month_5.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cmb_month_5.FormattingEnabled = True
        Me.cmb_month_5.Location = New System.Drawing.Point(170, 247)
        Me.cmb_month_5.Name = "cmb_month_5"
        Me.cmb_month_5.Size = New System.Drawing.Size(47, 24)
        Me.cmb_month_5.TabIndex = 3
        '
        'lbl_year_5
        '
        Me.lbl_year_5.Location = New System.Drawing.Point(149, 247)
        Me.lbl_year_5.Name = "lbl_year_5"
        Me.lbl_year_5.Size = New System.Drawing.Size(20, 24)
        Me.lbl_year_5.TabIndex = 23
        Me.lbl_year_5.Text = "年"
        Me.lbl_year_5.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'cmb_year_5
        '
        Me.cmb_year_5.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmb_year_5.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cmb_year_5.FormattingEnabled = True
        Me.cmb_year_5.Location = New System.Drawing.Point(89, 247)
        Me.cmb_year_5.Name = "cmb_year_5"
        Me.cmb_year_5.Size = New System.Drawing.Size(56, 24)
        Me.cmb_year_5.TabIndex = 2
        '
        'lbl_month_5
        '
        Me.lbl_month_5.Location = New System.Drawing.Point(221, 247)
        Me.lbl_month_5.Name = "lbl_month_5"
        Me.lbl_month_5.Size = New System.Drawing.Size(56, 24)
        Me.lbl_month_5.TabIndex = 20
        Me.lbl_month_5.Text = "ヶ月以内"
        Me.lbl_month_5.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbl_f_55
        '
        Me.lbl_f_55.AutoSize = True
        Me.lbl_f_55.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lbl_f_55.Location = New System.Drawing.Point(396, 253)
        Me.lbl_f_55.Name = "lbl_f_55"
        Me.lbl_f_55.Size = New System.Drawing.Size(41, 12)
        Me.lbl_f_55.TabIndex = 32
        Me.lbl_f_55.Text = "回以上"
        '
        'lbl_f_54
        '
        Me.lbl_f_54.AutoSize = True
        Me.lbl_f_54.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lbl_f_54.Location = New System.Drawing.Point(396, 288)
        Me.lbl_f_54.Name = "lbl_f_54"
        Me.lbl_f_54.Size = New System.Drawing.Size(41, 12)
        Me.lbl_f_54.TabIndex = 35
        Me.lbl_f_54.Text = "回以上"
        '
        'lbl_f_53
        '
        Me.lbl_f_53.AutoSize = True
        Me.lbl_f_53.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lbl_f_53.Location = New System.Drawing.Point(396, 323)
        Me.lbl_f_53.Name = "lbl_f_53"
        Me.lbl_f_53.Size = New System.Drawing.Size(41, 12)
        Me.lbl_f_53.TabIndex = 38
        Me.lbl_f_53.Text = "回以上"
        '
        'cmb_month_4
        '
        Me.cmb_month_4.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmb_month_4.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cmb_month_4.FormattingEnabled = True
        Me.cmb_month_4.Location = New System.Drawing.Point(170, 282)
        Me.cmb_month_4.Name = "cmb_month_4"
        Me.cmb_month_4.Size = New System.Drawing.Size(47, 24)
        Me.cmb_month_4.TabIndex = 5
        '
        'lbl_year_4
        '
        Me.lbl_year_4.Location = New System.Drawing.Point(149, 282)
        Me.lbl_year_4.Name = "lbl_year_4"
        Me.lbl_year_4.Size = New System.Drawing.Size(20, 24)
        Me.lbl_year_4.TabIndex = 43
        Me.lbl_year_4.Text = "年"
        Me.lbl_year_4.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'cmb_year_4
        '
        Me.cmb_year_4.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmb_year_4.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cmb_year_4.FormattingEnabled = True
        Me.cmb_year_4.Location = New System.Drawing.Point(89, 282)
        Me.cmb_year_4.Name = "cmb_year_4"
        Me.cmb_year_4.Size = New System.Drawing.Size(56, 24)
        Me.cmb_year_4.TabIndex = 4
        '
        'lbl_month_4
        '
        Me.lbl_month_4.Location = New System.Drawing.Point(221, 282)
        Me.lbl_month_4.Name = "lbl_month_4"
        Me.lbl_month_4.Size = New System.Drawing.Size(56, 24)
        Me.lbl_month_4.TabIndex = 40
        Me.lbl_month_4.Text = "ヶ月以内"
        Me.lbl_month_4.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbl_r_4
        '
        Me.lbl_r_4.AutoSize = True
        Me.lbl_r_4.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lbl_r_4.Location = New System.Drawing.Point(34, 288)
        Me.lbl_r_4.Name = "lbl_r_4"
        Me.lbl_r_4.Size = New System.Drawing.Size(47, 12)
        Me.lbl_r_4.TabIndex = 39
        Me.lbl_r_4.Text = "ランク4："
        '
        'cmb_month_3
        '
        Me.cmb_month_3.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmb_month_3.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cmb_month_3.FormattingEnabled = True
        Me.cmb_month_3.Location = New System.Drawing.Point(170, 317)
        Me.cmb_month_3.Name = "cmb_month_3"
        Me.cmb_month_3.Size = New System.Drawing.Size(47, 24)
        Me.cmb_month_3.TabIndex = 7
        '
        'lbl_year_3
        '
        Me.lbl_year_3.Location = New System.Drawing.Point(149, 317)
        Me.lbl_year_3.Name = "lbl_year_3"
        Me.lbl_year_3.Size = New System.Drawing.Size(20, 24)
        Me.lbl_year_3.TabIndex = 48
        Me.lbl_year_3.Text = "年"
        Me.lbl_year_3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'cmb_year_3
        '
        Me.cmb_year_3.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmb_year_3.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cmb_year_3.FormattingEnabled = True
        Me.cmb_year_3.Location = New System.Drawing.Point(89, 317)
        Me.cmb_year_3.Name = "cmb_year_3"
        Me.cmb_year_3.Size = New System.Drawing.Size(56, 24)
        Me.cmb_year_3.TabIndex = 6
        '
        'lbl_month_3
        '
        Me.lbl_month_3.Location = New System.Drawing.Point(221, 317)
        Me.lbl_month_3.Name = "lbl_month_3"
        Me.lbl_month_3.Size = New System.Drawing.Size(56, 24)
        Me.lbl_month_3.TabIndex = 45
        Me.lbl_month_3.Text = "ヶ月以内"
        Me.lbl_month_3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbl_r_3
        '
        Me.lbl_r_3.AutoSize = True
        Me.lbl_r_3.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lbl_r_3.Location = New System.Drawing.Point(34, 323)
        Me.lbl_r_3.Name = "lbl_r_3"
        Me.lbl_r_3.Size = New System.Drawing.Size(47, 12)
        Me.lbl_r_3.TabIndex = 44
        Me.lbl_r_3.Text = "ランク3："
        '
        'cmb_month_2
        '
        Me.cmb_month_2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmb_month_2.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cmb_month_2.FormattingEnabled = True
        Me.cmb_month_2.Location = New System.Drawing.Point(170, 352)
        Me.cmb_month_2.Name = "cmb_month_2"
        Me.cmb_month_2.Size = New System.Drawing.Size(47, 24)
        Me.cmb_month_2.TabIndex = 9
        '
        'lbl_year_2
        '
        Me.lbl_year_2.Location = New System.Drawing.Point(149, 352)
        Me.lbl_year_2.Name = "lbl_year_2"
        Me.lbl_year_2.Size = New System.Drawing.Size(20, 24)
        Me.lbl_year_2.TabIndex = 53
        Me.lbl_year_2.Text = "年"
        Me.lbl_year_2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'cmb_year_2
        '
        Me.cmb_year_2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmb_year_2.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cmb_year_2.FormattingEnabled = True
        Me.cmb_year_2.Location = New System.Drawing.Point(89, 352)
        Me.cmb_year_2.Name = "cmb_year_2"
        Me.cmb_year_2.Size = New System.Drawing.Size(56, 24)
        Me.cmb_year_2.TabIndex = 8
        '
        'lbl_month_2
        '
        Me.lbl_month_2.Location = New System.Drawing.Point(221, 352)
        Me.lbl_month_2.Name = "lbl_month_2"
        Me.lbl_month_2.Size = New System.Drawing.Size(56, 24)
        Me.lbl_month_2.TabIndex = 50
        Me.lbl_month_2.Text = "ヶ月以内"
        Me.lbl_month_2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbl_r_2
        '
        Me.lbl_r_2.AutoSize = True
        Me.lbl_r_2.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lbl_r_2.Location = New System.Drawing.Point(34, 358)
        Me.lbl_r_2.Name = "lbl_r_2"
        Me.lbl_r_2.Size = New System.Drawing.Size(47, 12)
        Me.lbl_r_2.TabIndex = 49
        Me.lbl_r_2.Text = "ランク2："
        '
        'lbl_f_52
        '
        Me.lbl_f_52.AutoSize = True
        Me.lbl_f_52.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lbl_f_52.Location = New System.Drawing.Point(396, 358)
        Me.lbl_f_52.Name = "lbl_f_52"
        Me.lbl_f_52.Size = New System.Drawing.Size(41, 12)
        Me.lbl_f_52.TabIndex = 61
        Me.lbl_f_52.Text = "回以上"
        '
        'lbl_m_52
        '
        Me.lbl_m_52.AutoSize = True
        Me.lbl_m_52.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lbl_m_52.Location = New System.Drawing.Point(778, 358)
        Me.lbl_m_52.Name = "lbl_m_52"
        Me.lbl_m_52.Size = New System.Drawing.Size(41, 12)
        Me.lbl_m_52.TabIndex = 76
        Me.lbl_m_52.Text = "円以上"
        '
        'lbl_m_53
        '
        Me.lbl_m_53.AutoSize = True
        Me.lbl_m_53.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lbl_m_53.Location = New System.Drawing.Point(778, 323)
        Me.lbl_m_53.Name = "lbl_m_53"
        Me.lbl_m_53.Size = New System.Drawing.Size(41, 12)
        Me.lbl_m_53.TabIndex = 73
        Me.lbl_m_53.Text = "円以上"
        '
        'lbl_m_54
        '
        Me.lbl_m_54.AutoSize = True
        Me.lbl_m_54.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lbl_m_54.Location = New System.Drawing.Point(778, 288)
        Me.lbl_m_54.Name = "lbl_m_54"
        Me.lbl_m_54.Size = New System.Drawing.Size(41, 12)
        Me.lbl_m_54.TabIndex = 70
        Me.lbl_m_54.Text = "円以上"
        '
        'lbl_m_55
        '
        Me.lbl_m_55.AutoSize = True
        Me.lbl_m_55.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lbl_m_55.Location = New System.Drawing.Point(778, 253)
        Me.lbl_m_55.Name = "lbl_m_55"
        Me.lbl_m_55.Size = New System.Drawing.Size(41, 12)
        Me.lbl_m_55.TabIndex = 67
        Me.lbl_m_55.Text = "円以上"
        '
        'Label4
        '
        Me.Label4.BackColor = System.Drawing.Color.FromArgb(CType(CType(239, Byte), Integer), CType(CType(148, Byte), Integer), CType(CType(229, Byte), Integer))
        Me.Label4.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 20.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label4.ForeColor = System.Drawing.Color.White
        Me.Label4.Location = New System.Drawing.Point(15, 15)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(847, 34)
        Me.Label4.TabIndex = 80
        Me.Label4.Text = "RFM分析　基準値の設定"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label5.Location = New System.Drawing.Point(17, 176)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(211, 15)
        Me.Label5.TabIndex = 81
        Me.Label5.Text = "基準値は下記の通りとなります。"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label6.Location = New System.Drawing.Point(778, 393)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(41, 12)
        Me.Label6.TabIndex = 90
        Me.Label6.Text = "円以上"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label7.Location = New System.Drawing.Point(396, 393)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(41, 12)
        Me.Label7.TabIndex = 89
        Me.Label7.Text = "回以上"
        '
        'cmb_month_1
        '
        Me.cmb_month_1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmb_month_1.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cmb_month_1.FormattingEnabled = True
        Me.cmb_month_1.Location = New System.Drawing.Point(170, 387)
        Me.cmb_month_1.Name = "cmb_month_1"
        Me.cmb_month_1.Size = New System.Drawing.Size(47, 24)
        Me.cmb_month_1.TabIndex = 11
        '
        'Label8
        '
        Me.Label8.Location = New System.Drawing.Point(149, 387)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(20, 24)
        Me.Label8.TabIndex = 88
        Me.Label8.Text = "年"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'cmb_year_1
        '
        Me.cmb_year_1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmb_year_1.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cmb_year_1.FormattingEnabled = True
        Me.cmb_year_1.Location = New System.Drawing.Point(89, 387)
        Me.cmb_year_1.Name = "cmb_year_1"
        Me.cmb_year_1.Size = New System.Drawing.Size(56, 24)
        Me.cmb_year_1.TabIndex = 10
        '
        'Label9
        '
        Me.Label9.Location = New System.Drawing.Point(221, 387)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(56, 24)
        Me.Label9.TabIndex = 87
        Me.Label9.Text = "ヶ月以内"
        Me.Label9.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label10.Location = New System.Drawing.Point(34, 393)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(47, 12)
        Me.Label10.TabIndex = 86
        Me.Label10.Text = "ランク1："
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Panel1.Controls.Add(Me.Label11)
        Me.Panel1.Controls.Add(Me.Label12)
        Me.Panel1.Controls.Add(Me.Label17)
        Me.Panel1.Controls.Add(Me.Label18)
        Me.Panel1.Controls.Add(Me.Label19)
        Me.Panel1.Location = New System.Drawing.Point(-1, 55)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(879, 115)
        Me.Panel1.TabIndex = 109
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label11.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label11.Location = New System.Drawing.Point(30, 4)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(68, 15)
        Me.Label11.TabIndex = 118
        Me.Label11.Text = "入力の例"
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label12.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label12.Location = New System.Drawing.Point(38, 90)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(513, 15)
        Me.Label12.TabIndex = 113
        Me.Label12.Text = "使用しないランクについてはRの場合０年０ヶ月を設定、FMの場合は空白にして下さい。"
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label17.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label17.Location = New System.Drawing.Point(38, 62)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(579, 15)
        Me.Label17.TabIndex = 112
        Me.Label17.Text = "（M） ５：３００万円以上 ４：２００万円以上 ３：１００万円以上 ２：５０万円以上 １：１０万円以上"
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label18.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label18.Location = New System.Drawing.Point(38, 43)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(421, 15)
        Me.Label18.TabIndex = 111
        Me.Label18.Text = "（F） ５：５回以上 ４：４回以上 ３：３回以上 ２：２回以上 １：１回以上"
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label19.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label19.Location = New System.Drawing.Point(38, 24)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(447, 15)
        Me.Label19.TabIndex = 110
        Me.Label19.Text = "（R） ５：１年０ヶ月 ４：２年０ヶ月 ３：３年０ヶ月 ２：４年０ヶ月 １：５年０ヶ月"
        '
        'txt_m_money_1
        '
        Me.txt_m_money_1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt_m_money_1.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txt_m_money_1.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txt_m_money_1.LmitType = SybeRio.LimitTextBox.num_LmitType.NUMERIC
        Me.txt_m_money_1.Location = New System.Drawing.Point(641, 388)
        Me.txt_m_money_1.MaxLength = 13
        Me.txt_m_money_1.Name = "txt_m_money_1"
        Me.txt_m_money_1.Size = New System.Drawing.Size(131, 23)
        Me.txt_m_money_1.TabIndex = 23
        Me.txt_m_money_1.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txt_f_num_1
        '
        Me.txt_f_num_1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt_f_num_1.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txt_f_num_1.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txt_f_num_1.LmitType = SybeRio.LimitTextBox.num_LmitType.NUMERIC
        Me.txt_f_num_1.Location = New System.Drawing.Point(337, 388)
        Me.txt_f_num_1.MaxLength = 3
        Me.txt_f_num_1.Name = "txt_f_num_1"
        Me.txt_f_num_1.Size = New System.Drawing.Size(56, 23)
        Me.txt_f_num_1.TabIndex = 17
        Me.txt_f_num_1.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txt_m_money_2
        '
        Me.txt_m_money_2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt_m_money_2.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txt_m_money_2.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txt_m_money_2.LmitType = SybeRio.LimitTextBox.num_LmitType.NUMERIC
        Me.txt_m_money_2.Location = New System.Drawing.Point(641, 353)
        Me.txt_m_money_2.MaxLength = 13
        Me.txt_m_money_2.Name = "txt_m_money_2"
        Me.txt_m_money_2.Size = New System.Drawing.Size(131, 23)
        Me.txt_m_money_2.TabIndex = 22
        Me.txt_m_money_2.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txt_m_money_3
        '
        Me.txt_m_money_3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt_m_money_3.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txt_m_money_3.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txt_m_money_3.LmitType = SybeRio.LimitTextBox.num_LmitType.NUMERIC
        Me.txt_m_money_3.Location = New System.Drawing.Point(641, 318)
        Me.txt_m_money_3.MaxLength = 13
        Me.txt_m_money_3.Name = "txt_m_money_3"
        Me.txt_m_money_3.Size = New System.Drawing.Size(131, 23)
        Me.txt_m_money_3.TabIndex = 21
        Me.txt_m_money_3.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txt_m_money_4
        '
        Me.txt_m_money_4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt_m_money_4.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txt_m_money_4.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txt_m_money_4.LmitType = SybeRio.LimitTextBox.num_LmitType.NUMERIC
        Me.txt_m_money_4.Location = New System.Drawing.Point(641, 283)
        Me.txt_m_money_4.MaxLength = 13
        Me.txt_m_money_4.Name = "txt_m_money_4"
        Me.txt_m_money_4.Size = New System.Drawing.Size(131, 23)
        Me.txt_m_money_4.TabIndex = 20
        Me.txt_m_money_4.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txt_m_money_5
        '
        Me.txt_m_money_5.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt_m_money_5.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txt_m_money_5.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txt_m_money_5.LmitType = SybeRio.LimitTextBox.num_LmitType.NUMERIC
        Me.txt_m_money_5.Location = New System.Drawing.Point(641, 248)
        Me.txt_m_money_5.MaxLength = 13
        Me.txt_m_money_5.Name = "txt_m_money_5"
        Me.txt_m_money_5.Size = New System.Drawing.Size(131, 23)
        Me.txt_m_money_5.TabIndex = 19
        Me.txt_m_money_5.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txt_f_num_2
        '
        Me.txt_f_num_2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt_f_num_2.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txt_f_num_2.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txt_f_num_2.LmitType = SybeRio.LimitTextBox.num_LmitType.NUMERIC
        Me.txt_f_num_2.Location = New System.Drawing.Point(337, 353)
        Me.txt_f_num_2.MaxLength = 3
        Me.txt_f_num_2.Name = "txt_f_num_2"
        Me.txt_f_num_2.Size = New System.Drawing.Size(56, 23)
        Me.txt_f_num_2.TabIndex = 16
        Me.txt_f_num_2.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txt_f_num_3
        '
        Me.txt_f_num_3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt_f_num_3.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txt_f_num_3.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txt_f_num_3.LmitType = SybeRio.LimitTextBox.num_LmitType.NUMERIC
        Me.txt_f_num_3.Location = New System.Drawing.Point(337, 318)
        Me.txt_f_num_3.MaxLength = 3
        Me.txt_f_num_3.Name = "txt_f_num_3"
        Me.txt_f_num_3.Size = New System.Drawing.Size(56, 23)
        Me.txt_f_num_3.TabIndex = 15
        Me.txt_f_num_3.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txt_f_num_4
        '
        Me.txt_f_num_4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt_f_num_4.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txt_f_num_4.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txt_f_num_4.LmitType = SybeRio.LimitTextBox.num_LmitType.NUMERIC
        Me.txt_f_num_4.Location = New System.Drawing.Point(337, 283)
        Me.txt_f_num_4.MaxLength = 3
        Me.txt_f_num_4.Name = "txt_f_num_4"
        Me.txt_f_num_4.Size = New System.Drawing.Size(56, 23)
        Me.txt_f_num_4.TabIndex = 14
        Me.txt_f_num_4.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txt_f_num_5
        '
        Me.txt_f_num_5.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt_f_num_5.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txt_f_num_5.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txt_f_num_5.LmitType = SybeRio.LimitTextBox.num_LmitType.NUMERIC
        Me.txt_f_num_5.Location = New System.Drawing.Point(337, 248)
        Me.txt_f_num_5.MaxLength = 3
        Me.txt_f_num_5.Name = "txt_f_num_5"
        Me.txt_f_num_5.Size = New System.Drawing.Size(56, 23)
        Me.txt_f_num_5.TabIndex = 13
        Me.txt_f_num_5.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'frm_set_rfm_condition
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(874, 499)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.txt_m_money_1)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.txt_f_num_1)
        Me.Controls.Add(Me.cmb_month_1)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.cmb_year_1)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.Label10)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.lbl_m_52)
        Me.Controls.Add(Me.txt_m_money_2)
        Me.Controls.Add(Me.lbl_m_53)
        Me.Controls.Add(Me.txt_m_money_3)
        Me.Controls.Add(Me.lbl_m_54)
        Me.Controls.Add(Me.txt_m_money_4)
        Me.Controls.Add(Me.lbl_m_55)
        Me.Controls.Add(Me.txt_m_money_5)
        Me.Controls.Add(Me.lbl_f_52)
        Me.Controls.Add(Me.txt_f_num_2)
        Me.Controls.Add(Me.cmb_month_2)
        Me.Controls.Add(Me.lbl_year_2)
        Me.Controls.Add(Me.cmb_year_2)
        Me.Controls.Add(Me.lbl_month_2)
        Me.Controls.Add(Me.lbl_r_2)
        Me.Controls.Add(Me.cmb_month_3)
        Me.Controls.Add(Me.lbl_year_3)
        Me.Controls.Add(Me.cmb_year_3)
        Me.Controls.Add(Me.lbl_month_3)
        Me.Controls.Add(Me.lbl_r_3)
        Me.Controls.Add(Me.cmb_month_4)
        Me.Controls.Add(Me.lbl_year_4)
        Me.Controls.Add(Me.cmb_year_4)
        Me.Controls.Add(Me.lbl_month_4)
        Me.Controls.Add(Me.lbl_r_4)
        Me.Controls.Add(Me.lbl_f_53)
        Me.Controls.Add(Me.txt_f_num_3)
        Me.Controls.Add(Me.lbl_f_54)
        Me.Controls.Add(Me.txt_f_num_4)
        Me.Controls.Add(Me.lbl_f_55)
        Me.Controls.Add(Me.txt_f_num_5)
        Me.Controls.Add(Me.cmb_month_5)
        Me.Controls.Add(Me.lbl_year_5)
        Me.Controls.Add(Me.cmb_year_5)
        Me.Controls.Add(Me.lbl_month_5)
        Me.Controls.Add(Me.lbl_r_5)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.btn_set_condition)
        Me.Controls.Add(Me.btn_close)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frm_set_rfm_condition"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "RFM分析"
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents btn_close As System.Windows.Forms.Button
    Friend WithEvents Column1 As System.Windows.Forms.DataGridViewButtonColumn
    Friend WithEvents btn_set_condition As System.Windows.Forms.Button
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents lbl_r_5 As System.Windows.Forms.Label
    Friend WithEvents cmb_month_5 As System.Windows.Forms.ComboBox
    Friend WithEvents lbl_year_5 As System.Windows.Forms.Label
    Friend WithEvents cmb_year_5 As System.Windows.Forms.ComboBox
    Friend WithEvents lbl_month_5 As System.Windows.Forms.Label
    Friend WithEvents txt_f_num_5 As SybeRio.LimitTextBox
    Friend WithEvents lbl_f_55 As System.Windows.Forms.Label
    Friend WithEvents lbl_f_54 As System.Windows.Forms.Label
    Friend WithEvents txt_f_num_4 As SybeRio.LimitTextBox
    Friend WithEvents lbl_f_53 As System.Windows.Forms.Label
    Friend WithEvents txt_f_num_3 As SybeRio.LimitTextBox
    Friend WithEvents cmb_month_4 As System.Windows.Forms.ComboBox
    Friend WithEvents lbl_year_4 As System.Windows.Forms.Label
    Friend WithEvents cmb_year_4 As System.Windows.Forms.ComboBox
    Friend WithEvents lbl_month_4 As System.Windows.Forms.Label
    Friend WithEvents lbl_r_4 As System.Windows.Forms.Label
    Friend WithEvents cmb_month_3 As System.Windows.Forms.ComboBox
    Friend WithEvents lbl_year_3 As System.Windows.Forms.Label
    Friend WithEvents cmb_year_3 As System.Windows.Forms.ComboBox
    Friend WithEvents lbl_month_3 As System.Windows.Forms.Label
    Friend WithEvents lbl_r_3 As System.Windows.Forms.Label
    Friend WithEvents cmb_month_2 As System.Windows.Forms.ComboBox
    Friend WithEvents lbl_year_2 As System.Windows.Forms.Label
    Friend WithEvents cmb_year_2 As System.Windows.Forms.ComboBox
    Friend WithEvents lbl_month_2 As System.Windows.Forms.Label
    Friend WithEvents lbl_r_2 As System.Windows.Forms.Label
    Friend WithEvents lbl_f_52 As System.Windows.Forms.Label
    Friend WithEvents txt_f_num_2 As SybeRio.LimitTextBox
    Friend WithEvents lbl_m_52 As System.Windows.Forms.Label
    Friend WithEvents txt_m_money_2 As SybeRio.LimitTextBox
    Friend WithEvents lbl_m_53 As System.Windows.Forms.Label
    Friend WithEvents txt_m_money_3 As SybeRio.LimitTextBox
    Friend WithEvents lbl_m_54 As System.Windows.Forms.Label
    Friend WithEvents txt_m_money_4 As SybeRio.LimitTextBox
    Friend WithEvents lbl_m_55 As System.Windows.Forms.Label
    Friend WithEvents txt_m_money_5 As SybeRio.LimitTextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents txt_m_money_1 As SybeRio.LimitTextBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents txt_f_num_1 As SybeRio.LimitTextBox
    Friend WithEvents cmb_month_1 As System.Windows.Forms.ComboBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents cmb_year_1 As System.Windows.Forms.ComboBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents Label19 As System.Windows.Forms.Label
End Class
