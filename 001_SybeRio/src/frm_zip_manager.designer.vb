<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frm_zip_manager
    Inherits System.Windows.Forms.Form

    'フォームがコンポーネントの一覧をクリーンアップするために dispose をオーバーライドします。
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Windows フォーム デザイナーで必要です。
    Private components As System.ComponentModel.IContainer

    Friend WithEvents grp_zip_regist As System.Windows.Forms.GroupBox
    Friend WithEvents txt_filename As System.Windows.Forms.TextBox
    Friend WithEvents btn_regist As System.Windows.Forms.Button
    Friend WithEvents btn_reference As System.Windows.Forms.Button
    Friend WithEvents grp_todoufuken As System.Windows.Forms.GroupBox
    Friend WithEvents btn_delete As System.Windows.Forms.Button
    Friend WithEvents chk_47 As System.Windows.Forms.CheckBox
    Friend WithEvents chk_1 As System.Windows.Forms.CheckBox
    Friend WithEvents chk_46 As System.Windows.Forms.CheckBox
    Friend WithEvents chk_2 As System.Windows.Forms.CheckBox
    Friend WithEvents chk_45 As System.Windows.Forms.CheckBox
    Friend WithEvents chk_3 As System.Windows.Forms.CheckBox
    Friend WithEvents chk_44 As System.Windows.Forms.CheckBox
    Friend WithEvents chk_4 As System.Windows.Forms.CheckBox
    Friend WithEvents chk_43 As System.Windows.Forms.CheckBox
    Friend WithEvents chk_5 As System.Windows.Forms.CheckBox
    Friend WithEvents chk_42 As System.Windows.Forms.CheckBox
    Friend WithEvents chk_6 As System.Windows.Forms.CheckBox
    Friend WithEvents chk_41 As System.Windows.Forms.CheckBox
    Friend WithEvents chk_7 As System.Windows.Forms.CheckBox
    Friend WithEvents chk_40 As System.Windows.Forms.CheckBox
    Friend WithEvents chk_8 As System.Windows.Forms.CheckBox
    Friend WithEvents chk_39 As System.Windows.Forms.CheckBox
    Friend WithEvents chk_9 As System.Windows.Forms.CheckBox
    Friend WithEvents chk_38 As System.Windows.Forms.CheckBox
    Friend WithEvents chk_10 As System.Windows.Forms.CheckBox
    Friend WithEvents chk_37 As System.Windows.Forms.CheckBox
    Friend WithEvents chk_11 As System.Windows.Forms.CheckBox
    Friend WithEvents chk_36 As System.Windows.Forms.CheckBox
    Friend WithEvents chk_12 As System.Windows.Forms.CheckBox
    Friend WithEvents chk_35 As System.Windows.Forms.CheckBox
    Friend WithEvents chk_13 As System.Windows.Forms.CheckBox
    Friend WithEvents chk_34 As System.Windows.Forms.CheckBox
    Friend WithEvents chk_14 As System.Windows.Forms.CheckBox
    Friend WithEvents chk_33 As System.Windows.Forms.CheckBox
    Friend WithEvents chk_15 As System.Windows.Forms.CheckBox
    Friend WithEvents chk_32 As System.Windows.Forms.CheckBox
    Friend WithEvents chk_20 As System.Windows.Forms.CheckBox
    Friend WithEvents chk_31 As System.Windows.Forms.CheckBox
    Friend WithEvents chk_16 As System.Windows.Forms.CheckBox
    Friend WithEvents chk_30 As System.Windows.Forms.CheckBox
    Friend WithEvents chk_17 As System.Windows.Forms.CheckBox
    Friend WithEvents chk_29 As System.Windows.Forms.CheckBox
    Friend WithEvents chk_18 As System.Windows.Forms.CheckBox
    Friend WithEvents chk_28 As System.Windows.Forms.CheckBox
    Friend WithEvents chk_19 As System.Windows.Forms.CheckBox
    Friend WithEvents chk_27 As System.Windows.Forms.CheckBox
    Friend WithEvents chk_21 As System.Windows.Forms.CheckBox
    Friend WithEvents chk_26 As System.Windows.Forms.CheckBox
    Friend WithEvents chk_22 As System.Windows.Forms.CheckBox
    Friend WithEvents chk_25 As System.Windows.Forms.CheckBox
    Friend WithEvents chk_23 As System.Windows.Forms.CheckBox
    Friend WithEvents chk_24 As System.Windows.Forms.CheckBox
    Friend WithEvents OpenFDlg As System.Windows.Forms.OpenFileDialog
    Friend WithEvents btn_all_delete As System.Windows.Forms.Button
    Friend WithEvents pic_rogo As System.Windows.Forms.PictureBox
    Friend WithEvents Button1 As System.Windows.Forms.Button

    '注意: 以下のプロシージャは Windows フォーム デザイナーで必要です。
    'Windows フォーム デザイナーを使用して変更できます。  
    'コード エディターを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.Button1 = New System.Windows.Forms.Button
        Me.grp_zip_regist = New System.Windows.Forms.GroupBox
        Me.txt_filename = New System.Windows.Forms.TextBox
        Me.btn_regist = New System.Windows.Forms.Button
        Me.btn_reference = New System.Windows.Forms.Button
        Me.grp_todoufuken = New System.Windows.Forms.GroupBox
        Me.btn_all_delete = New System.Windows.Forms.Button
        Me.btn_delete = New System.Windows.Forms.Button
        Me.chk_47 = New System.Windows.Forms.CheckBox
        Me.chk_1 = New System.Windows.Forms.CheckBox
        Me.chk_46 = New System.Windows.Forms.CheckBox
        Me.chk_2 = New System.Windows.Forms.CheckBox
        Me.chk_45 = New System.Windows.Forms.CheckBox
        Me.chk_3 = New System.Windows.Forms.CheckBox
        Me.chk_44 = New System.Windows.Forms.CheckBox
        Me.chk_4 = New System.Windows.Forms.CheckBox
        Me.chk_43 = New System.Windows.Forms.CheckBox
        Me.chk_5 = New System.Windows.Forms.CheckBox
        Me.chk_42 = New System.Windows.Forms.CheckBox
        Me.chk_6 = New System.Windows.Forms.CheckBox
        Me.chk_41 = New System.Windows.Forms.CheckBox
        Me.chk_7 = New System.Windows.Forms.CheckBox
        Me.chk_40 = New System.Windows.Forms.CheckBox
        Me.chk_8 = New System.Windows.Forms.CheckBox
        Me.chk_39 = New System.Windows.Forms.CheckBox
        Me.chk_9 = New System.Windows.Forms.CheckBox
        Me.chk_38 = New System.Windows.Forms.CheckBox
        Me.chk_10 = New System.Windows.Forms.CheckBox
        Me.chk_37 = New System.Windows.Forms.CheckBox
        Me.chk_11 = New System.Windows.Forms.CheckBox
        Me.chk_36 = New System.Windows.Forms.CheckBox
        Me.chk_12 = New System.Windows.Forms.CheckBox
        Me.chk_35 = New System.Windows.Forms.CheckBox
        Me.chk_13 = New System.Windows.Forms.CheckBox
        Me.chk_34 = New System.Windows.Forms.CheckBox
        Me.chk_14 = New System.Windows.Forms.CheckBox
        Me.chk_33 = New System.Windows.Forms.CheckBox
        Me.chk_15 = New System.Windows.Forms.CheckBox
        Me.chk_32 = New System.Windows.Forms.CheckBox
        Me.chk_20 = New System.Windows.Forms.CheckBox
        Me.chk_31 = New System.Windows.Forms.CheckBox
        Me.chk_16 = New System.Windows.Forms.CheckBox
        Me.chk_30 = New System.Windows.Forms.CheckBox
        Me.chk_17 = New System.Windows.Forms.CheckBox
        Me.chk_29 = New System.Windows.Forms.CheckBox
        Me.chk_18 = New System.Windows.Forms.CheckBox
        Me.chk_28 = New System.Windows.Forms.CheckBox
        Me.chk_19 = New System.Windows.Forms.CheckBox
        Me.chk_27 = New System.Windows.Forms.CheckBox
        Me.chk_21 = New System.Windows.Forms.CheckBox
        Me.chk_26 = New System.Windows.Forms.CheckBox
        Me.chk_22 = New System.Windows.Forms.CheckBox
        Me.chk_25 = New System.Windows.Forms.CheckBox
        Me.chk_23 = New System.Windows.Forms.CheckBox
        Me.chk_24 = New System.Windows.Forms.CheckBox
        Me.OpenFDlg = New System.Windows.Forms.OpenFileDialog
        Me.pic_rogo = New System.Windows.Forms.PictureBox
        Me.grp_zip_regist.SuspendLayout()
        Me.grp_todoufuken.SuspendLayout()
        CType(Me.pic_rogo, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Button1
        '
        Me.Button1.BackgroundImage = Global.SybeRio.My.Resources.Resources.to_c
        Me.Button1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.Button1.Location = New System.Drawing.Point(16, 8)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(183, 35)
        Me.Button1.TabIndex = 0
        '
        'grp_zip_regist
        '
        Me.grp_zip_regist.BackColor = System.Drawing.Color.FromArgb(CType(CType(180, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(180, Byte), Integer))
        Me.grp_zip_regist.Controls.Add(Me.txt_filename)
        Me.grp_zip_regist.Controls.Add(Me.btn_regist)
        Me.grp_zip_regist.Controls.Add(Me.btn_reference)
        Me.grp_zip_regist.Location = New System.Drawing.Point(211, 75)
        Me.grp_zip_regist.Name = "grp_zip_regist"
        Me.grp_zip_regist.Size = New System.Drawing.Size(580, 59)
        Me.grp_zip_regist.TabIndex = 54
        Me.grp_zip_regist.TabStop = False
        Me.grp_zip_regist.Text = "郵便番号登録"
        '
        'txt_filename
        '
        Me.txt_filename.BackColor = System.Drawing.Color.White
        Me.txt_filename.Location = New System.Drawing.Point(16, 22)
        Me.txt_filename.Name = "txt_filename"
        Me.txt_filename.ReadOnly = True
        Me.txt_filename.Size = New System.Drawing.Size(406, 19)
        Me.txt_filename.TabIndex = 1
        '
        'btn_regist
        '
        Me.btn_regist.BackColor = System.Drawing.SystemColors.Control
        Me.btn_regist.Location = New System.Drawing.Point(514, 18)
        Me.btn_regist.Name = "btn_regist"
        Me.btn_regist.Size = New System.Drawing.Size(57, 27)
        Me.btn_regist.TabIndex = 2
        Me.btn_regist.Text = "登録"
        Me.btn_regist.UseVisualStyleBackColor = False
        '
        'btn_reference
        '
        Me.btn_reference.BackColor = System.Drawing.Color.Gainsboro
        Me.btn_reference.Location = New System.Drawing.Point(428, 18)
        Me.btn_reference.Name = "btn_reference"
        Me.btn_reference.Size = New System.Drawing.Size(50, 27)
        Me.btn_reference.TabIndex = 0
        Me.btn_reference.Text = "参照"
        Me.btn_reference.UseVisualStyleBackColor = False
        '
        'grp_todoufuken
        '
        Me.grp_todoufuken.BackColor = System.Drawing.Color.FromArgb(CType(CType(180, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(180, Byte), Integer))
        Me.grp_todoufuken.Controls.Add(Me.btn_all_delete)
        Me.grp_todoufuken.Controls.Add(Me.btn_delete)
        Me.grp_todoufuken.Controls.Add(Me.chk_47)
        Me.grp_todoufuken.Controls.Add(Me.chk_1)
        Me.grp_todoufuken.Controls.Add(Me.chk_46)
        Me.grp_todoufuken.Controls.Add(Me.chk_2)
        Me.grp_todoufuken.Controls.Add(Me.chk_45)
        Me.grp_todoufuken.Controls.Add(Me.chk_3)
        Me.grp_todoufuken.Controls.Add(Me.chk_44)
        Me.grp_todoufuken.Controls.Add(Me.chk_4)
        Me.grp_todoufuken.Controls.Add(Me.chk_43)
        Me.grp_todoufuken.Controls.Add(Me.chk_5)
        Me.grp_todoufuken.Controls.Add(Me.chk_42)
        Me.grp_todoufuken.Controls.Add(Me.chk_6)
        Me.grp_todoufuken.Controls.Add(Me.chk_41)
        Me.grp_todoufuken.Controls.Add(Me.chk_7)
        Me.grp_todoufuken.Controls.Add(Me.chk_40)
        Me.grp_todoufuken.Controls.Add(Me.chk_8)
        Me.grp_todoufuken.Controls.Add(Me.chk_39)
        Me.grp_todoufuken.Controls.Add(Me.chk_9)
        Me.grp_todoufuken.Controls.Add(Me.chk_38)
        Me.grp_todoufuken.Controls.Add(Me.chk_10)
        Me.grp_todoufuken.Controls.Add(Me.chk_37)
        Me.grp_todoufuken.Controls.Add(Me.chk_11)
        Me.grp_todoufuken.Controls.Add(Me.chk_36)
        Me.grp_todoufuken.Controls.Add(Me.chk_12)
        Me.grp_todoufuken.Controls.Add(Me.chk_35)
        Me.grp_todoufuken.Controls.Add(Me.chk_13)
        Me.grp_todoufuken.Controls.Add(Me.chk_34)
        Me.grp_todoufuken.Controls.Add(Me.chk_14)
        Me.grp_todoufuken.Controls.Add(Me.chk_33)
        Me.grp_todoufuken.Controls.Add(Me.chk_15)
        Me.grp_todoufuken.Controls.Add(Me.chk_32)
        Me.grp_todoufuken.Controls.Add(Me.chk_20)
        Me.grp_todoufuken.Controls.Add(Me.chk_31)
        Me.grp_todoufuken.Controls.Add(Me.chk_16)
        Me.grp_todoufuken.Controls.Add(Me.chk_30)
        Me.grp_todoufuken.Controls.Add(Me.chk_17)
        Me.grp_todoufuken.Controls.Add(Me.chk_29)
        Me.grp_todoufuken.Controls.Add(Me.chk_18)
        Me.grp_todoufuken.Controls.Add(Me.chk_28)
        Me.grp_todoufuken.Controls.Add(Me.chk_19)
        Me.grp_todoufuken.Controls.Add(Me.chk_27)
        Me.grp_todoufuken.Controls.Add(Me.chk_21)
        Me.grp_todoufuken.Controls.Add(Me.chk_26)
        Me.grp_todoufuken.Controls.Add(Me.chk_22)
        Me.grp_todoufuken.Controls.Add(Me.chk_25)
        Me.grp_todoufuken.Controls.Add(Me.chk_23)
        Me.grp_todoufuken.Controls.Add(Me.chk_24)
        Me.grp_todoufuken.Location = New System.Drawing.Point(211, 176)
        Me.grp_todoufuken.Name = "grp_todoufuken"
        Me.grp_todoufuken.Size = New System.Drawing.Size(580, 263)
        Me.grp_todoufuken.TabIndex = 53
        Me.grp_todoufuken.TabStop = False
        Me.grp_todoufuken.Text = "登録状況"
        '
        'btn_all_delete
        '
        Me.btn_all_delete.BackColor = System.Drawing.SystemColors.Control
        Me.btn_all_delete.Location = New System.Drawing.Point(421, 225)
        Me.btn_all_delete.Name = "btn_all_delete"
        Me.btn_all_delete.Size = New System.Drawing.Size(150, 27)
        Me.btn_all_delete.TabIndex = 55
        Me.btn_all_delete.Text = "全都道府県を削除"
        Me.btn_all_delete.UseVisualStyleBackColor = False
        '
        'btn_delete
        '
        Me.btn_delete.BackColor = System.Drawing.SystemColors.Control
        Me.btn_delete.Location = New System.Drawing.Point(421, 192)
        Me.btn_delete.Name = "btn_delete"
        Me.btn_delete.Size = New System.Drawing.Size(150, 27)
        Me.btn_delete.TabIndex = 3
        Me.btn_delete.Text = "選択した都道府県を削除"
        Me.btn_delete.UseVisualStyleBackColor = False
        '
        'chk_47
        '
        Me.chk_47.AutoSize = True
        Me.chk_47.Location = New System.Drawing.Point(421, 159)
        Me.chk_47.Name = "chk_47"
        Me.chk_47.Size = New System.Drawing.Size(60, 16)
        Me.chk_47.TabIndex = 50
        Me.chk_47.Text = "沖縄県"
        Me.chk_47.UseVisualStyleBackColor = True
        '
        'chk_1
        '
        Me.chk_1.AutoSize = True
        Me.chk_1.Location = New System.Drawing.Point(16, 27)
        Me.chk_1.Name = "chk_1"
        Me.chk_1.Size = New System.Drawing.Size(60, 16)
        Me.chk_1.TabIndex = 4
        Me.chk_1.Text = "北海道"
        Me.chk_1.UseVisualStyleBackColor = True
        '
        'chk_46
        '
        Me.chk_46.AutoSize = True
        Me.chk_46.Location = New System.Drawing.Point(421, 137)
        Me.chk_46.Name = "chk_46"
        Me.chk_46.Size = New System.Drawing.Size(72, 16)
        Me.chk_46.TabIndex = 49
        Me.chk_46.Text = "鹿児島県"
        Me.chk_46.UseVisualStyleBackColor = True
        '
        'chk_2
        '
        Me.chk_2.AutoSize = True
        Me.chk_2.Location = New System.Drawing.Point(16, 49)
        Me.chk_2.Name = "chk_2"
        Me.chk_2.Size = New System.Drawing.Size(60, 16)
        Me.chk_2.TabIndex = 5
        Me.chk_2.Text = "青森県"
        Me.chk_2.UseVisualStyleBackColor = True
        '
        'chk_45
        '
        Me.chk_45.AutoSize = True
        Me.chk_45.Location = New System.Drawing.Point(421, 115)
        Me.chk_45.Name = "chk_45"
        Me.chk_45.Size = New System.Drawing.Size(60, 16)
        Me.chk_45.TabIndex = 48
        Me.chk_45.Text = "宮崎県"
        Me.chk_45.UseVisualStyleBackColor = True
        '
        'chk_3
        '
        Me.chk_3.AutoSize = True
        Me.chk_3.Location = New System.Drawing.Point(16, 71)
        Me.chk_3.Name = "chk_3"
        Me.chk_3.Size = New System.Drawing.Size(60, 16)
        Me.chk_3.TabIndex = 6
        Me.chk_3.Text = "岩手県"
        Me.chk_3.UseVisualStyleBackColor = True
        '
        'chk_44
        '
        Me.chk_44.AutoSize = True
        Me.chk_44.Location = New System.Drawing.Point(421, 93)
        Me.chk_44.Name = "chk_44"
        Me.chk_44.Size = New System.Drawing.Size(60, 16)
        Me.chk_44.TabIndex = 47
        Me.chk_44.Text = "大分県"
        Me.chk_44.UseVisualStyleBackColor = True
        '
        'chk_4
        '
        Me.chk_4.AutoSize = True
        Me.chk_4.Location = New System.Drawing.Point(16, 93)
        Me.chk_4.Name = "chk_4"
        Me.chk_4.Size = New System.Drawing.Size(60, 16)
        Me.chk_4.TabIndex = 7
        Me.chk_4.Text = "宮城県"
        Me.chk_4.UseVisualStyleBackColor = True
        '
        'chk_43
        '
        Me.chk_43.AutoSize = True
        Me.chk_43.Location = New System.Drawing.Point(421, 71)
        Me.chk_43.Name = "chk_43"
        Me.chk_43.Size = New System.Drawing.Size(60, 16)
        Me.chk_43.TabIndex = 46
        Me.chk_43.Text = "熊本県"
        Me.chk_43.UseVisualStyleBackColor = True
        '
        'chk_5
        '
        Me.chk_5.AutoSize = True
        Me.chk_5.Location = New System.Drawing.Point(16, 115)
        Me.chk_5.Name = "chk_5"
        Me.chk_5.Size = New System.Drawing.Size(60, 16)
        Me.chk_5.TabIndex = 8
        Me.chk_5.Text = "秋田県"
        Me.chk_5.UseVisualStyleBackColor = True
        '
        'chk_42
        '
        Me.chk_42.AutoSize = True
        Me.chk_42.Location = New System.Drawing.Point(421, 49)
        Me.chk_42.Name = "chk_42"
        Me.chk_42.Size = New System.Drawing.Size(60, 16)
        Me.chk_42.TabIndex = 45
        Me.chk_42.Text = "長崎県"
        Me.chk_42.UseVisualStyleBackColor = True
        '
        'chk_6
        '
        Me.chk_6.AutoSize = True
        Me.chk_6.Location = New System.Drawing.Point(16, 137)
        Me.chk_6.Name = "chk_6"
        Me.chk_6.Size = New System.Drawing.Size(60, 16)
        Me.chk_6.TabIndex = 9
        Me.chk_6.Text = "山形県"
        Me.chk_6.UseVisualStyleBackColor = True
        '
        'chk_41
        '
        Me.chk_41.AutoSize = True
        Me.chk_41.Location = New System.Drawing.Point(421, 27)
        Me.chk_41.Name = "chk_41"
        Me.chk_41.Size = New System.Drawing.Size(60, 16)
        Me.chk_41.TabIndex = 44
        Me.chk_41.Text = "佐賀県"
        Me.chk_41.UseVisualStyleBackColor = True
        '
        'chk_7
        '
        Me.chk_7.AutoSize = True
        Me.chk_7.Location = New System.Drawing.Point(16, 159)
        Me.chk_7.Name = "chk_7"
        Me.chk_7.Size = New System.Drawing.Size(60, 16)
        Me.chk_7.TabIndex = 10
        Me.chk_7.Text = "福島県"
        Me.chk_7.UseVisualStyleBackColor = True
        '
        'chk_40
        '
        Me.chk_40.AutoSize = True
        Me.chk_40.Location = New System.Drawing.Point(322, 225)
        Me.chk_40.Name = "chk_40"
        Me.chk_40.Size = New System.Drawing.Size(60, 16)
        Me.chk_40.TabIndex = 43
        Me.chk_40.Text = "福岡県"
        Me.chk_40.UseVisualStyleBackColor = True
        '
        'chk_8
        '
        Me.chk_8.AutoSize = True
        Me.chk_8.Location = New System.Drawing.Point(16, 181)
        Me.chk_8.Name = "chk_8"
        Me.chk_8.Size = New System.Drawing.Size(60, 16)
        Me.chk_8.TabIndex = 11
        Me.chk_8.Text = "茨城県"
        Me.chk_8.UseVisualStyleBackColor = True
        '
        'chk_39
        '
        Me.chk_39.AutoSize = True
        Me.chk_39.Location = New System.Drawing.Point(322, 203)
        Me.chk_39.Name = "chk_39"
        Me.chk_39.Size = New System.Drawing.Size(60, 16)
        Me.chk_39.TabIndex = 42
        Me.chk_39.Text = "高知県"
        Me.chk_39.UseVisualStyleBackColor = True
        '
        'chk_9
        '
        Me.chk_9.AutoSize = True
        Me.chk_9.Location = New System.Drawing.Point(16, 203)
        Me.chk_9.Name = "chk_9"
        Me.chk_9.Size = New System.Drawing.Size(60, 16)
        Me.chk_9.TabIndex = 12
        Me.chk_9.Text = "栃木県"
        Me.chk_9.UseVisualStyleBackColor = True
        '
        'chk_38
        '
        Me.chk_38.AutoSize = True
        Me.chk_38.Location = New System.Drawing.Point(322, 181)
        Me.chk_38.Name = "chk_38"
        Me.chk_38.Size = New System.Drawing.Size(60, 16)
        Me.chk_38.TabIndex = 41
        Me.chk_38.Text = "愛媛県"
        Me.chk_38.UseVisualStyleBackColor = True
        '
        'chk_10
        '
        Me.chk_10.AutoSize = True
        Me.chk_10.Location = New System.Drawing.Point(16, 225)
        Me.chk_10.Name = "chk_10"
        Me.chk_10.Size = New System.Drawing.Size(60, 16)
        Me.chk_10.TabIndex = 13
        Me.chk_10.Text = "群馬県"
        Me.chk_10.UseVisualStyleBackColor = True
        '
        'chk_37
        '
        Me.chk_37.AutoSize = True
        Me.chk_37.Location = New System.Drawing.Point(322, 159)
        Me.chk_37.Name = "chk_37"
        Me.chk_37.Size = New System.Drawing.Size(60, 16)
        Me.chk_37.TabIndex = 40
        Me.chk_37.Text = "香川県"
        Me.chk_37.UseVisualStyleBackColor = True
        '
        'chk_11
        '
        Me.chk_11.AutoSize = True
        Me.chk_11.Location = New System.Drawing.Point(119, 27)
        Me.chk_11.Name = "chk_11"
        Me.chk_11.Size = New System.Drawing.Size(60, 16)
        Me.chk_11.TabIndex = 14
        Me.chk_11.Text = "埼玉県"
        Me.chk_11.UseVisualStyleBackColor = True
        '
        'chk_36
        '
        Me.chk_36.AutoSize = True
        Me.chk_36.Location = New System.Drawing.Point(322, 137)
        Me.chk_36.Name = "chk_36"
        Me.chk_36.Size = New System.Drawing.Size(60, 16)
        Me.chk_36.TabIndex = 39
        Me.chk_36.Text = "徳島県"
        Me.chk_36.UseVisualStyleBackColor = True
        '
        'chk_12
        '
        Me.chk_12.AutoSize = True
        Me.chk_12.Location = New System.Drawing.Point(119, 49)
        Me.chk_12.Name = "chk_12"
        Me.chk_12.Size = New System.Drawing.Size(60, 16)
        Me.chk_12.TabIndex = 15
        Me.chk_12.Text = "千葉県"
        Me.chk_12.UseVisualStyleBackColor = True
        '
        'chk_35
        '
        Me.chk_35.AutoSize = True
        Me.chk_35.Location = New System.Drawing.Point(322, 115)
        Me.chk_35.Name = "chk_35"
        Me.chk_35.Size = New System.Drawing.Size(60, 16)
        Me.chk_35.TabIndex = 38
        Me.chk_35.Text = "山口県"
        Me.chk_35.UseVisualStyleBackColor = True
        '
        'chk_13
        '
        Me.chk_13.AutoSize = True
        Me.chk_13.Location = New System.Drawing.Point(119, 71)
        Me.chk_13.Name = "chk_13"
        Me.chk_13.Size = New System.Drawing.Size(60, 16)
        Me.chk_13.TabIndex = 16
        Me.chk_13.Text = "東京都"
        Me.chk_13.UseVisualStyleBackColor = True
        '
        'chk_34
        '
        Me.chk_34.AutoSize = True
        Me.chk_34.Location = New System.Drawing.Point(322, 93)
        Me.chk_34.Name = "chk_34"
        Me.chk_34.Size = New System.Drawing.Size(60, 16)
        Me.chk_34.TabIndex = 37
        Me.chk_34.Text = "広島県"
        Me.chk_34.UseVisualStyleBackColor = True
        '
        'chk_14
        '
        Me.chk_14.AutoSize = True
        Me.chk_14.Location = New System.Drawing.Point(119, 93)
        Me.chk_14.Name = "chk_14"
        Me.chk_14.Size = New System.Drawing.Size(72, 16)
        Me.chk_14.TabIndex = 17
        Me.chk_14.Text = "神奈川県"
        Me.chk_14.UseVisualStyleBackColor = True
        '
        'chk_33
        '
        Me.chk_33.AutoSize = True
        Me.chk_33.Location = New System.Drawing.Point(322, 71)
        Me.chk_33.Name = "chk_33"
        Me.chk_33.Size = New System.Drawing.Size(60, 16)
        Me.chk_33.TabIndex = 36
        Me.chk_33.Text = "岡山県"
        Me.chk_33.UseVisualStyleBackColor = True
        '
        'chk_15
        '
        Me.chk_15.AutoSize = True
        Me.chk_15.Location = New System.Drawing.Point(119, 115)
        Me.chk_15.Name = "chk_15"
        Me.chk_15.Size = New System.Drawing.Size(60, 16)
        Me.chk_15.TabIndex = 18
        Me.chk_15.Text = "新潟県"
        Me.chk_15.UseVisualStyleBackColor = True
        '
        'chk_32
        '
        Me.chk_32.AutoSize = True
        Me.chk_32.Location = New System.Drawing.Point(322, 49)
        Me.chk_32.Name = "chk_32"
        Me.chk_32.Size = New System.Drawing.Size(60, 16)
        Me.chk_32.TabIndex = 35
        Me.chk_32.Text = "島根県"
        Me.chk_32.UseVisualStyleBackColor = True
        '
        'chk_20
        '
        Me.chk_20.AutoSize = True
        Me.chk_20.Location = New System.Drawing.Point(119, 225)
        Me.chk_20.Name = "chk_20"
        Me.chk_20.Size = New System.Drawing.Size(60, 16)
        Me.chk_20.TabIndex = 19
        Me.chk_20.Text = "長野県"
        Me.chk_20.UseVisualStyleBackColor = True
        '
        'chk_31
        '
        Me.chk_31.AutoSize = True
        Me.chk_31.Location = New System.Drawing.Point(322, 27)
        Me.chk_31.Name = "chk_31"
        Me.chk_31.Size = New System.Drawing.Size(60, 16)
        Me.chk_31.TabIndex = 34
        Me.chk_31.Text = "鳥取県"
        Me.chk_31.UseVisualStyleBackColor = True
        '
        'chk_16
        '
        Me.chk_16.AutoSize = True
        Me.chk_16.Location = New System.Drawing.Point(119, 137)
        Me.chk_16.Name = "chk_16"
        Me.chk_16.Size = New System.Drawing.Size(60, 16)
        Me.chk_16.TabIndex = 20
        Me.chk_16.Text = "富山県"
        Me.chk_16.UseVisualStyleBackColor = True
        '
        'chk_30
        '
        Me.chk_30.AutoSize = True
        Me.chk_30.Location = New System.Drawing.Point(224, 225)
        Me.chk_30.Name = "chk_30"
        Me.chk_30.Size = New System.Drawing.Size(72, 16)
        Me.chk_30.TabIndex = 33
        Me.chk_30.Text = "和歌山県"
        Me.chk_30.UseVisualStyleBackColor = True
        '
        'chk_17
        '
        Me.chk_17.AutoSize = True
        Me.chk_17.Location = New System.Drawing.Point(119, 159)
        Me.chk_17.Name = "chk_17"
        Me.chk_17.Size = New System.Drawing.Size(60, 16)
        Me.chk_17.TabIndex = 21
        Me.chk_17.Text = "石川県"
        Me.chk_17.UseVisualStyleBackColor = True
        '
        'chk_29
        '
        Me.chk_29.AutoSize = True
        Me.chk_29.Location = New System.Drawing.Point(224, 203)
        Me.chk_29.Name = "chk_29"
        Me.chk_29.Size = New System.Drawing.Size(60, 16)
        Me.chk_29.TabIndex = 32
        Me.chk_29.Text = "奈良県"
        Me.chk_29.UseVisualStyleBackColor = True
        '
        'chk_18
        '
        Me.chk_18.AutoSize = True
        Me.chk_18.Location = New System.Drawing.Point(119, 181)
        Me.chk_18.Name = "chk_18"
        Me.chk_18.Size = New System.Drawing.Size(60, 16)
        Me.chk_18.TabIndex = 22
        Me.chk_18.Text = "福井県"
        Me.chk_18.UseVisualStyleBackColor = True
        '
        'chk_28
        '
        Me.chk_28.AutoSize = True
        Me.chk_28.Location = New System.Drawing.Point(224, 181)
        Me.chk_28.Name = "chk_28"
        Me.chk_28.Size = New System.Drawing.Size(60, 16)
        Me.chk_28.TabIndex = 31
        Me.chk_28.Text = "兵庫県"
        Me.chk_28.UseVisualStyleBackColor = True
        '
        'chk_19
        '
        Me.chk_19.AutoSize = True
        Me.chk_19.Location = New System.Drawing.Point(119, 203)
        Me.chk_19.Name = "chk_19"
        Me.chk_19.Size = New System.Drawing.Size(60, 16)
        Me.chk_19.TabIndex = 23
        Me.chk_19.Text = "山梨県"
        Me.chk_19.UseVisualStyleBackColor = True
        '
        'chk_27
        '
        Me.chk_27.AutoSize = True
        Me.chk_27.Location = New System.Drawing.Point(224, 159)
        Me.chk_27.Name = "chk_27"
        Me.chk_27.Size = New System.Drawing.Size(60, 16)
        Me.chk_27.TabIndex = 30
        Me.chk_27.Text = "大阪府"
        Me.chk_27.UseVisualStyleBackColor = True
        '
        'chk_21
        '
        Me.chk_21.AutoSize = True
        Me.chk_21.Location = New System.Drawing.Point(224, 27)
        Me.chk_21.Name = "chk_21"
        Me.chk_21.Size = New System.Drawing.Size(60, 16)
        Me.chk_21.TabIndex = 24
        Me.chk_21.Text = "岐阜県"
        Me.chk_21.UseVisualStyleBackColor = True
        '
        'chk_26
        '
        Me.chk_26.AutoSize = True
        Me.chk_26.Location = New System.Drawing.Point(224, 137)
        Me.chk_26.Name = "chk_26"
        Me.chk_26.Size = New System.Drawing.Size(60, 16)
        Me.chk_26.TabIndex = 29
        Me.chk_26.Text = "京都府"
        Me.chk_26.UseVisualStyleBackColor = True
        '
        'chk_22
        '
        Me.chk_22.AutoSize = True
        Me.chk_22.Location = New System.Drawing.Point(224, 49)
        Me.chk_22.Name = "chk_22"
        Me.chk_22.Size = New System.Drawing.Size(60, 16)
        Me.chk_22.TabIndex = 25
        Me.chk_22.Text = "静岡県"
        Me.chk_22.UseVisualStyleBackColor = True
        '
        'chk_25
        '
        Me.chk_25.AutoSize = True
        Me.chk_25.Location = New System.Drawing.Point(224, 115)
        Me.chk_25.Name = "chk_25"
        Me.chk_25.Size = New System.Drawing.Size(60, 16)
        Me.chk_25.TabIndex = 28
        Me.chk_25.Text = "滋賀県"
        Me.chk_25.UseVisualStyleBackColor = True
        '
        'chk_23
        '
        Me.chk_23.AutoSize = True
        Me.chk_23.Location = New System.Drawing.Point(224, 71)
        Me.chk_23.Name = "chk_23"
        Me.chk_23.Size = New System.Drawing.Size(60, 16)
        Me.chk_23.TabIndex = 26
        Me.chk_23.Text = "愛知県"
        Me.chk_23.UseVisualStyleBackColor = True
        '
        'chk_24
        '
        Me.chk_24.AutoSize = True
        Me.chk_24.Location = New System.Drawing.Point(224, 93)
        Me.chk_24.Name = "chk_24"
        Me.chk_24.Size = New System.Drawing.Size(60, 16)
        Me.chk_24.TabIndex = 27
        Me.chk_24.Text = "三重県"
        Me.chk_24.UseVisualStyleBackColor = True
        '
        'OpenFDlg
        '
        Me.OpenFDlg.Filter = "CSVファイル(*.csv)|*.csv"
        '
        'pic_rogo
        '
        Me.pic_rogo.BackgroundImage = Global.SybeRio.My.Resources.Resources.head_rogo_c
        Me.pic_rogo.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.pic_rogo.Location = New System.Drawing.Point(730, 0)
        Me.pic_rogo.Name = "pic_rogo"
        Me.pic_rogo.Size = New System.Drawing.Size(241, 44)
        Me.pic_rogo.TabIndex = 55
        Me.pic_rogo.TabStop = False
        '
        'frm_zip_manager
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 12)
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(220, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(230, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(976, 654)
        Me.ControlBox = False
        Me.Controls.Add(Me.pic_rogo)
        Me.Controls.Add(Me.grp_zip_regist)
        Me.Controls.Add(Me.grp_todoufuken)
        Me.Controls.Add(Me.Button1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frm_zip_manager"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.grp_zip_regist.ResumeLayout(False)
        Me.grp_zip_regist.PerformLayout()
        Me.grp_todoufuken.ResumeLayout(False)
        Me.grp_todoufuken.PerformLayout()
        CType(Me.pic_rogo, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
End Class
