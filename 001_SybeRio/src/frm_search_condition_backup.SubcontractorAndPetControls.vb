Option Strict Off
Option Explicit On

Partial Public Class frm_search_condition_backup
	Inherits System.Windows.Forms.Form
	
	
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart12()
        Me.grp_subcontractor.Controls.Add(Me.txt_subcontractor_phone_bottom_4)
        Me.grp_subcontractor.Controls.Add(Me.txt_subcontractor_construction_3)
        Me.grp_subcontractor.Controls.Add(Me.lbl_subcontractor_phone_middle_3)
        Me.grp_subcontractor.Controls.Add(Me.lbl_subcontractor_phone_top_3)
        Me.grp_subcontractor.Controls.Add(Me.txt_subcontractor_phone_middle_3)
        Me.grp_subcontractor.Controls.Add(Me.txt_subcontractor_phone_top_3)
        Me.grp_subcontractor.Controls.Add(Me.cmb_subcontractor_gyousyu_3)
        Me.grp_subcontractor.Controls.Add(Me.txt_subcontractor_person_3)
        Me.grp_subcontractor.Controls.Add(Me.txt_subcontractor_phone_bottom_3)
        Me.grp_subcontractor.Controls.Add(Me.txt_subcontractor_construction_2)
        Me.grp_subcontractor.Controls.Add(Me.lbl_subcontractor_phone_middle_2)
        Me.grp_subcontractor.Controls.Add(Me.lbl_subcontractor_phone_top_2)
        Me.grp_subcontractor.Controls.Add(Me.txt_subcontractor_phone_middle_2)
        Me.grp_subcontractor.Controls.Add(Me.txt_subcontractor_phone_top_2)
        Me.grp_subcontractor.Controls.Add(Me.cmb_subcontractor_gyousyu_2)
        Me.grp_subcontractor.Controls.Add(Me.txt_subcontractor_person_2)
        Me.grp_subcontractor.Controls.Add(Me.txt_subcontractor_phone_bottom_2)
        Me.grp_subcontractor.Controls.Add(Me.txt_subcontractor_construction_1)
        Me.grp_subcontractor.Controls.Add(Me.lbl_subcontractor_phone_middle_1)
        Me.grp_subcontractor.Controls.Add(Me.lbl_subcontractor_phone_top_1)
        Me.grp_subcontractor.Controls.Add(Me.txt_subcontractor_phone_middle_1)
        Me.grp_subcontractor.Controls.Add(Me.txt_subcontractor_phone_top_1)
        Me.grp_subcontractor.Controls.Add(Me.cmb_subcontractor_gyousyu_1)
        Me.grp_subcontractor.Controls.Add(Me.txt_subcontractor_person_1)
        Me.grp_subcontractor.Controls.Add(Me.txt_subcontractor_phone_bottom_1)
        Me.grp_subcontractor.Controls.Add(Me.cmb_subcontractor_Condition4)
        Me.grp_subcontractor.Controls.Add(Me.cmb_subcontractor4)
        Me.grp_subcontractor.Controls.Add(Me.cmb_subcontractor_Condition3)
        Me.grp_subcontractor.Controls.Add(Me.cmb_subcontractor3)
        Me.grp_subcontractor.Controls.Add(Me.cmb_subcontractor_Condition2)
        Me.grp_subcontractor.Controls.Add(Me.cmb_subcontractor2)
        Me.grp_subcontractor.Controls.Add(Me.cmb_subcontractor_Condition1)
        Me.grp_subcontractor.Controls.Add(Me.cmb_subcontractor1)
        Me.grp_subcontractor.Controls.Add(Me.chk_subcontractor4)
        Me.grp_subcontractor.Controls.Add(Me.chk_subcontractor3)
        Me.grp_subcontractor.Controls.Add(Me.chk_subcontractor2)
        Me.grp_subcontractor.Controls.Add(Me.chk_subcontractor1)
        Me.grp_subcontractor.Location = New System.Drawing.Point(416, 194)
        Me.grp_subcontractor.Name = "grp_subcontractor"
        Me.grp_subcontractor.Size = New System.Drawing.Size(392, 104)
        Me.grp_subcontractor.TabIndex = 28
        Me.grp_subcontractor.TabStop = False
        Me.grp_subcontractor.Text = "協力業者情報"
        '
        'cmb_subcontractor_trader_4
        '
        Me.cmb_subcontractor_trader_4.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cmb_subcontractor_trader_4.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.cmb_subcontractor_trader_4.Location = New System.Drawing.Point(214, 275)
        Me.cmb_subcontractor_trader_4.Name = "cmb_subcontractor_trader_4"
        Me.cmb_subcontractor_trader_4.Size = New System.Drawing.Size(177, 20)
        Me.cmb_subcontractor_trader_4.TabIndex = 219
        '
        'cmb_subcontractor_trader_3
        '
        Me.cmb_subcontractor_trader_3.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cmb_subcontractor_trader_3.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.cmb_subcontractor_trader_3.Location = New System.Drawing.Point(17, 275)
        Me.cmb_subcontractor_trader_3.Name = "cmb_subcontractor_trader_3"
        Me.cmb_subcontractor_trader_3.Size = New System.Drawing.Size(177, 20)
        Me.cmb_subcontractor_trader_3.TabIndex = 218
        '
        'cmb_subcontractor_trader_2
        '
        Me.cmb_subcontractor_trader_2.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cmb_subcontractor_trader_2.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.cmb_subcontractor_trader_2.Location = New System.Drawing.Point(214, 158)
        Me.cmb_subcontractor_trader_2.Name = "cmb_subcontractor_trader_2"
        Me.cmb_subcontractor_trader_2.Size = New System.Drawing.Size(177, 20)
        Me.cmb_subcontractor_trader_2.TabIndex = 217
        '
        'cmb_subcontractor_trader_1
        '
        Me.cmb_subcontractor_trader_1.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cmb_subcontractor_trader_1.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.cmb_subcontractor_trader_1.Location = New System.Drawing.Point(17, 158)
        Me.cmb_subcontractor_trader_1.Name = "cmb_subcontractor_trader_1"
        Me.cmb_subcontractor_trader_1.Size = New System.Drawing.Size(177, 20)
        Me.cmb_subcontractor_trader_1.TabIndex = 216
        '
        'txt_subcontractor_construction_4
        '
        Me.txt_subcontractor_construction_4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt_subcontractor_construction_4.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txt_subcontractor_construction_4.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.txt_subcontractor_construction_4.Location = New System.Drawing.Point(215, 233)
        Me.txt_subcontractor_construction_4.MaxLength = 50
        Me.txt_subcontractor_construction_4.Name = "txt_subcontractor_construction_4"
        Me.txt_subcontractor_construction_4.Size = New System.Drawing.Size(177, 19)
        Me.txt_subcontractor_construction_4.TabIndex = 211
        '
        'lbl_subcontractor_phone_middle_4
        '
        Me.lbl_subcontractor_phone_middle_4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_subcontractor_phone_middle_4.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lbl_subcontractor_phone_middle_4.Location = New System.Drawing.Point(327, 317)
        Me.lbl_subcontractor_phone_middle_4.Name = "lbl_subcontractor_phone_middle_4"
        Me.lbl_subcontractor_phone_middle_4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbl_subcontractor_phone_middle_4.Size = New System.Drawing.Size(16, 19)
        Me.lbl_subcontractor_phone_middle_4.TabIndex = 210
        Me.lbl_subcontractor_phone_middle_4.Text = "-"
        Me.lbl_subcontractor_phone_middle_4.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_subcontractor_phone_top_4
        '
        Me.lbl_subcontractor_phone_top_4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_subcontractor_phone_top_4.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lbl_subcontractor_phone_top_4.Location = New System.Drawing.Point(263, 317)
        Me.lbl_subcontractor_phone_top_4.Name = "lbl_subcontractor_phone_top_4"
        Me.lbl_subcontractor_phone_top_4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbl_subcontractor_phone_top_4.Size = New System.Drawing.Size(16, 19)
        Me.lbl_subcontractor_phone_top_4.TabIndex = 209
        Me.lbl_subcontractor_phone_top_4.Text = "-"
        Me.lbl_subcontractor_phone_top_4.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txt_subcontractor_phone_middle_4
        '
        Me.txt_subcontractor_phone_middle_4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt_subcontractor_phone_middle_4.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txt_subcontractor_phone_middle_4.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txt_subcontractor_phone_middle_4.LmitType = LimitTextBox.num_LmitType.NUMERIC
        Me.txt_subcontractor_phone_middle_4.Location = New System.Drawing.Point(279, 317)
        Me.txt_subcontractor_phone_middle_4.MaxLength = 4
        Me.txt_subcontractor_phone_middle_4.Name = "txt_subcontractor_phone_middle_4"
        Me.txt_subcontractor_phone_middle_4.Size = New System.Drawing.Size(48, 19)
        Me.txt_subcontractor_phone_middle_4.TabIndex = 207
        Me.txt_subcontractor_phone_middle_4.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txt_subcontractor_phone_top_4
        '
        Me.txt_subcontractor_phone_top_4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt_subcontractor_phone_top_4.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txt_subcontractor_phone_top_4.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txt_subcontractor_phone_top_4.LmitType = LimitTextBox.num_LmitType.NUMERIC
        Me.txt_subcontractor_phone_top_4.Location = New System.Drawing.Point(215, 317)
        Me.txt_subcontractor_phone_top_4.MaxLength = 5
        Me.txt_subcontractor_phone_top_4.Name = "txt_subcontractor_phone_top_4"
        Me.txt_subcontractor_phone_top_4.Size = New System.Drawing.Size(48, 19)
        Me.txt_subcontractor_phone_top_4.TabIndex = 206
        Me.txt_subcontractor_phone_top_4.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'cmb_subcontractor_gyousyu_4
        '
        Me.cmb_subcontractor_gyousyu_4.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmb_subcontractor_gyousyu_4.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cmb_subcontractor_gyousyu_4.Location = New System.Drawing.Point(215, 254)
        Me.cmb_subcontractor_gyousyu_4.Name = "cmb_subcontractor_gyousyu_4"
        Me.cmb_subcontractor_gyousyu_4.Size = New System.Drawing.Size(177, 20)
        Me.cmb_subcontractor_gyousyu_4.TabIndex = 203
        '
        'txt_subcontractor_person_4
        '
        Me.txt_subcontractor_person_4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt_subcontractor_person_4.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txt_subcontractor_person_4.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.txt_subcontractor_person_4.Location = New System.Drawing.Point(215, 296)
        Me.txt_subcontractor_person_4.MaxLength = 40
        Me.txt_subcontractor_person_4.Name = "txt_subcontractor_person_4"
        Me.txt_subcontractor_person_4.Size = New System.Drawing.Size(177, 19)
        Me.txt_subcontractor_person_4.TabIndex = 205
        '
        'txt_subcontractor_phone_bottom_4
        '
        Me.txt_subcontractor_phone_bottom_4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt_subcontractor_phone_bottom_4.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txt_subcontractor_phone_bottom_4.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txt_subcontractor_phone_bottom_4.LmitType = LimitTextBox.num_LmitType.NUMERIC
        Me.txt_subcontractor_phone_bottom_4.Location = New System.Drawing.Point(343, 317)
        Me.txt_subcontractor_phone_bottom_4.MaxLength = 4
        Me.txt_subcontractor_phone_bottom_4.Name = "txt_subcontractor_phone_bottom_4"
        Me.txt_subcontractor_phone_bottom_4.Size = New System.Drawing.Size(48, 19)
        Me.txt_subcontractor_phone_bottom_4.TabIndex = 208
        Me.txt_subcontractor_phone_bottom_4.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txt_subcontractor_construction_3
        '
        Me.txt_subcontractor_construction_3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt_subcontractor_construction_3.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txt_subcontractor_construction_3.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.txt_subcontractor_construction_3.Location = New System.Drawing.Point(18, 233)
        Me.txt_subcontractor_construction_3.MaxLength = 50
        Me.txt_subcontractor_construction_3.Name = "txt_subcontractor_construction_3"
        Me.txt_subcontractor_construction_3.Size = New System.Drawing.Size(177, 19)
        Me.txt_subcontractor_construction_3.TabIndex = 201
        '
        'lbl_subcontractor_phone_middle_3
        '
        Me.lbl_subcontractor_phone_middle_3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_subcontractor_phone_middle_3.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lbl_subcontractor_phone_middle_3.Location = New System.Drawing.Point(130, 317)
        Me.lbl_subcontractor_phone_middle_3.Name = "lbl_subcontractor_phone_middle_3"
        Me.lbl_subcontractor_phone_middle_3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbl_subcontractor_phone_middle_3.Size = New System.Drawing.Size(16, 19)
        Me.lbl_subcontractor_phone_middle_3.TabIndex = 200
        Me.lbl_subcontractor_phone_middle_3.Text = "-"
        Me.lbl_subcontractor_phone_middle_3.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_subcontractor_phone_top_3
        '
        Me.lbl_subcontractor_phone_top_3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_subcontractor_phone_top_3.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lbl_subcontractor_phone_top_3.Location = New System.Drawing.Point(66, 317)
        Me.lbl_subcontractor_phone_top_3.Name = "lbl_subcontractor_phone_top_3"
        Me.lbl_subcontractor_phone_top_3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbl_subcontractor_phone_top_3.Size = New System.Drawing.Size(16, 19)
        Me.lbl_subcontractor_phone_top_3.TabIndex = 199
        Me.lbl_subcontractor_phone_top_3.Text = "-"
        Me.lbl_subcontractor_phone_top_3.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txt_subcontractor_phone_middle_3
        '
        Me.txt_subcontractor_phone_middle_3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt_subcontractor_phone_middle_3.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txt_subcontractor_phone_middle_3.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txt_subcontractor_phone_middle_3.LmitType = LimitTextBox.num_LmitType.NUMERIC
        Me.txt_subcontractor_phone_middle_3.Location = New System.Drawing.Point(82, 317)
        Me.txt_subcontractor_phone_middle_3.MaxLength = 4
        Me.txt_subcontractor_phone_middle_3.Name = "txt_subcontractor_phone_middle_3"
        Me.txt_subcontractor_phone_middle_3.Size = New System.Drawing.Size(48, 19)
        Me.txt_subcontractor_phone_middle_3.TabIndex = 197
        Me.txt_subcontractor_phone_middle_3.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txt_subcontractor_phone_top_3
        '
        Me.txt_subcontractor_phone_top_3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt_subcontractor_phone_top_3.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txt_subcontractor_phone_top_3.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txt_subcontractor_phone_top_3.LmitType = LimitTextBox.num_LmitType.NUMERIC
        Me.txt_subcontractor_phone_top_3.Location = New System.Drawing.Point(18, 317)
        Me.txt_subcontractor_phone_top_3.MaxLength = 5
        Me.txt_subcontractor_phone_top_3.Name = "txt_subcontractor_phone_top_3"
        Me.txt_subcontractor_phone_top_3.Size = New System.Drawing.Size(48, 19)
        Me.txt_subcontractor_phone_top_3.TabIndex = 196
        Me.txt_subcontractor_phone_top_3.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'cmb_subcontractor_gyousyu_3
        '
        Me.cmb_subcontractor_gyousyu_3.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmb_subcontractor_gyousyu_3.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cmb_subcontractor_gyousyu_3.Location = New System.Drawing.Point(18, 254)
        Me.cmb_subcontractor_gyousyu_3.Name = "cmb_subcontractor_gyousyu_3"
        Me.cmb_subcontractor_gyousyu_3.Size = New System.Drawing.Size(177, 20)
        Me.cmb_subcontractor_gyousyu_3.TabIndex = 193
        '
        'txt_subcontractor_person_3
        '
        Me.txt_subcontractor_person_3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt_subcontractor_person_3.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txt_subcontractor_person_3.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.txt_subcontractor_person_3.Location = New System.Drawing.Point(18, 296)
        Me.txt_subcontractor_person_3.MaxLength = 40
        Me.txt_subcontractor_person_3.Name = "txt_subcontractor_person_3"
        Me.txt_subcontractor_person_3.Size = New System.Drawing.Size(177, 19)
        Me.txt_subcontractor_person_3.TabIndex = 195
        '
        'txt_subcontractor_phone_bottom_3
        '
        Me.txt_subcontractor_phone_bottom_3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt_subcontractor_phone_bottom_3.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txt_subcontractor_phone_bottom_3.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txt_subcontractor_phone_bottom_3.LmitType = LimitTextBox.num_LmitType.NUMERIC
        Me.txt_subcontractor_phone_bottom_3.Location = New System.Drawing.Point(146, 317)
        Me.txt_subcontractor_phone_bottom_3.MaxLength = 4
        Me.txt_subcontractor_phone_bottom_3.Name = "txt_subcontractor_phone_bottom_3"
        Me.txt_subcontractor_phone_bottom_3.Size = New System.Drawing.Size(48, 19)
        Me.txt_subcontractor_phone_bottom_3.TabIndex = 198
        Me.txt_subcontractor_phone_bottom_3.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txt_subcontractor_construction_2
        '
        Me.txt_subcontractor_construction_2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt_subcontractor_construction_2.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txt_subcontractor_construction_2.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.txt_subcontractor_construction_2.Location = New System.Drawing.Point(215, 115)
        Me.txt_subcontractor_construction_2.MaxLength = 50
        Me.txt_subcontractor_construction_2.Name = "txt_subcontractor_construction_2"
        Me.txt_subcontractor_construction_2.Size = New System.Drawing.Size(177, 19)
        Me.txt_subcontractor_construction_2.TabIndex = 191
        '
        'lbl_subcontractor_phone_middle_2
        '
        Me.lbl_subcontractor_phone_middle_2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_subcontractor_phone_middle_2.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lbl_subcontractor_phone_middle_2.Location = New System.Drawing.Point(327, 201)
        Me.lbl_subcontractor_phone_middle_2.Name = "lbl_subcontractor_phone_middle_2"
        Me.lbl_subcontractor_phone_middle_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbl_subcontractor_phone_middle_2.Size = New System.Drawing.Size(16, 19)
        Me.lbl_subcontractor_phone_middle_2.TabIndex = 190
        Me.lbl_subcontractor_phone_middle_2.Text = "-"
        Me.lbl_subcontractor_phone_middle_2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_subcontractor_phone_top_2
        '
        Me.lbl_subcontractor_phone_top_2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_subcontractor_phone_top_2.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lbl_subcontractor_phone_top_2.Location = New System.Drawing.Point(263, 201)
        Me.lbl_subcontractor_phone_top_2.Name = "lbl_subcontractor_phone_top_2"
        Me.lbl_subcontractor_phone_top_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbl_subcontractor_phone_top_2.Size = New System.Drawing.Size(16, 19)
        Me.lbl_subcontractor_phone_top_2.TabIndex = 189
        Me.lbl_subcontractor_phone_top_2.Text = "-"
        Me.lbl_subcontractor_phone_top_2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txt_subcontractor_phone_middle_2
        '
        Me.txt_subcontractor_phone_middle_2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt_subcontractor_phone_middle_2.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txt_subcontractor_phone_middle_2.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txt_subcontractor_phone_middle_2.LmitType = LimitTextBox.num_LmitType.NUMERIC
        Me.txt_subcontractor_phone_middle_2.Location = New System.Drawing.Point(279, 201)
        Me.txt_subcontractor_phone_middle_2.MaxLength = 4
        Me.txt_subcontractor_phone_middle_2.Name = "txt_subcontractor_phone_middle_2"
        Me.txt_subcontractor_phone_middle_2.Size = New System.Drawing.Size(48, 19)
        Me.txt_subcontractor_phone_middle_2.TabIndex = 187
        Me.txt_subcontractor_phone_middle_2.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txt_subcontractor_phone_top_2
        '
        Me.txt_subcontractor_phone_top_2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt_subcontractor_phone_top_2.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txt_subcontractor_phone_top_2.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txt_subcontractor_phone_top_2.LmitType = LimitTextBox.num_LmitType.NUMERIC
        Me.txt_subcontractor_phone_top_2.Location = New System.Drawing.Point(215, 201)
        Me.txt_subcontractor_phone_top_2.MaxLength = 5
        Me.txt_subcontractor_phone_top_2.Name = "txt_subcontractor_phone_top_2"
        Me.txt_subcontractor_phone_top_2.Size = New System.Drawing.Size(48, 19)
        Me.txt_subcontractor_phone_top_2.TabIndex = 186
        Me.txt_subcontractor_phone_top_2.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'cmb_subcontractor_gyousyu_2
        '
        Me.cmb_subcontractor_gyousyu_2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmb_subcontractor_gyousyu_2.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cmb_subcontractor_gyousyu_2.Location = New System.Drawing.Point(215, 136)
        Me.cmb_subcontractor_gyousyu_2.Name = "cmb_subcontractor_gyousyu_2"
        Me.cmb_subcontractor_gyousyu_2.Size = New System.Drawing.Size(177, 20)
        Me.cmb_subcontractor_gyousyu_2.TabIndex = 183
        '
        'txt_subcontractor_person_2
        '
        Me.txt_subcontractor_person_2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt_subcontractor_person_2.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txt_subcontractor_person_2.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.txt_subcontractor_person_2.Location = New System.Drawing.Point(215, 180)
        Me.txt_subcontractor_person_2.MaxLength = 40
        Me.txt_subcontractor_person_2.Name = "txt_subcontractor_person_2"
        Me.txt_subcontractor_person_2.Size = New System.Drawing.Size(177, 19)
        Me.txt_subcontractor_person_2.TabIndex = 185
        '
        'txt_subcontractor_phone_bottom_2
        '
        Me.txt_subcontractor_phone_bottom_2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt_subcontractor_phone_bottom_2.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txt_subcontractor_phone_bottom_2.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txt_subcontractor_phone_bottom_2.LmitType = LimitTextBox.num_LmitType.NUMERIC
        Me.txt_subcontractor_phone_bottom_2.Location = New System.Drawing.Point(343, 201)
        Me.txt_subcontractor_phone_bottom_2.MaxLength = 4
        Me.txt_subcontractor_phone_bottom_2.Name = "txt_subcontractor_phone_bottom_2"
        Me.txt_subcontractor_phone_bottom_2.Size = New System.Drawing.Size(48, 19)
        Me.txt_subcontractor_phone_bottom_2.TabIndex = 188
        Me.txt_subcontractor_phone_bottom_2.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txt_subcontractor_construction_1
        '
        Me.txt_subcontractor_construction_1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt_subcontractor_construction_1.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txt_subcontractor_construction_1.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.txt_subcontractor_construction_1.Location = New System.Drawing.Point(18, 115)
        Me.txt_subcontractor_construction_1.MaxLength = 50
        Me.txt_subcontractor_construction_1.Name = "txt_subcontractor_construction_1"
        Me.txt_subcontractor_construction_1.Size = New System.Drawing.Size(177, 19)
        Me.txt_subcontractor_construction_1.TabIndex = 181
        '
        'lbl_subcontractor_phone_middle_1
        '
        Me.lbl_subcontractor_phone_middle_1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_subcontractor_phone_middle_1.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lbl_subcontractor_phone_middle_1.Location = New System.Drawing.Point(130, 201)
        Me.lbl_subcontractor_phone_middle_1.Name = "lbl_subcontractor_phone_middle_1"
        Me.lbl_subcontractor_phone_middle_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbl_subcontractor_phone_middle_1.Size = New System.Drawing.Size(16, 19)
        Me.lbl_subcontractor_phone_middle_1.TabIndex = 180
        Me.lbl_subcontractor_phone_middle_1.Text = "-"
        Me.lbl_subcontractor_phone_middle_1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_subcontractor_phone_top_1
        '
        Me.lbl_subcontractor_phone_top_1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_subcontractor_phone_top_1.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lbl_subcontractor_phone_top_1.Location = New System.Drawing.Point(66, 201)
        Me.lbl_subcontractor_phone_top_1.Name = "lbl_subcontractor_phone_top_1"
        Me.lbl_subcontractor_phone_top_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbl_subcontractor_phone_top_1.Size = New System.Drawing.Size(16, 19)
        Me.lbl_subcontractor_phone_top_1.TabIndex = 179
        Me.lbl_subcontractor_phone_top_1.Text = "-"
        Me.lbl_subcontractor_phone_top_1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txt_subcontractor_phone_middle_1
        '
        Me.txt_subcontractor_phone_middle_1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt_subcontractor_phone_middle_1.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txt_subcontractor_phone_middle_1.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txt_subcontractor_phone_middle_1.LmitType = LimitTextBox.num_LmitType.NUMERIC
        Me.txt_subcontractor_phone_middle_1.Location = New System.Drawing.Point(82, 201)
        Me.txt_subcontractor_phone_middle_1.MaxLength = 4
        Me.txt_subcontractor_phone_middle_1.Name = "txt_subcontractor_phone_middle_1"
        Me.txt_subcontractor_phone_middle_1.Size = New System.Drawing.Size(48, 19)
        Me.txt_subcontractor_phone_middle_1.TabIndex = 177
        Me.txt_subcontractor_phone_middle_1.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txt_subcontractor_phone_top_1
        '
        Me.txt_subcontractor_phone_top_1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt_subcontractor_phone_top_1.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txt_subcontractor_phone_top_1.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txt_subcontractor_phone_top_1.LmitType = LimitTextBox.num_LmitType.NUMERIC
        Me.txt_subcontractor_phone_top_1.Location = New System.Drawing.Point(18, 201)
        Me.txt_subcontractor_phone_top_1.MaxLength = 5
        Me.txt_subcontractor_phone_top_1.Name = "txt_subcontractor_phone_top_1"
        Me.txt_subcontractor_phone_top_1.Size = New System.Drawing.Size(48, 19)
        Me.txt_subcontractor_phone_top_1.TabIndex = 176
        Me.txt_subcontractor_phone_top_1.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'cmb_subcontractor_gyousyu_1
        '
        Me.cmb_subcontractor_gyousyu_1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmb_subcontractor_gyousyu_1.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cmb_subcontractor_gyousyu_1.Location = New System.Drawing.Point(18, 136)
        Me.cmb_subcontractor_gyousyu_1.Name = "cmb_subcontractor_gyousyu_1"
        Me.cmb_subcontractor_gyousyu_1.Size = New System.Drawing.Size(177, 20)
        Me.cmb_subcontractor_gyousyu_1.TabIndex = 173
        '
        'txt_subcontractor_person_1
        '
        Me.txt_subcontractor_person_1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt_subcontractor_person_1.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txt_subcontractor_person_1.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.txt_subcontractor_person_1.Location = New System.Drawing.Point(18, 180)
        Me.txt_subcontractor_person_1.MaxLength = 40
        Me.txt_subcontractor_person_1.Name = "txt_subcontractor_person_1"
        Me.txt_subcontractor_person_1.Size = New System.Drawing.Size(177, 19)
        Me.txt_subcontractor_person_1.TabIndex = 175
        '
        'txt_subcontractor_phone_bottom_1
        '
        Me.txt_subcontractor_phone_bottom_1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt_subcontractor_phone_bottom_1.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txt_subcontractor_phone_bottom_1.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txt_subcontractor_phone_bottom_1.LmitType = LimitTextBox.num_LmitType.NUMERIC
        Me.txt_subcontractor_phone_bottom_1.Location = New System.Drawing.Point(146, 201)
        Me.txt_subcontractor_phone_bottom_1.MaxLength = 4
        Me.txt_subcontractor_phone_bottom_1.Name = "txt_subcontractor_phone_bottom_1"
        Me.txt_subcontractor_phone_bottom_1.Size = New System.Drawing.Size(48, 19)
        Me.txt_subcontractor_phone_bottom_1.TabIndex = 178
        Me.txt_subcontractor_phone_bottom_1.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'cmb_subcontractor_Condition4
        '
        Me.cmb_subcontractor_Condition4.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmb_subcontractor_Condition4.Enabled = False
        Me.cmb_subcontractor_Condition4.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cmb_subcontractor_Condition4.Items.AddRange(New Object() {"を含む", "を含まない", "である", "でない", "以上", "以下"})
        Me.cmb_subcontractor_Condition4.Location = New System.Drawing.Point(303, 77)
        Me.cmb_subcontractor_Condition4.Name = "cmb_subcontractor_Condition4"
        Me.cmb_subcontractor_Condition4.Size = New System.Drawing.Size(84, 20)
        Me.cmb_subcontractor_Condition4.TabIndex = 57
        '
        'cmb_subcontractor4
        '
        Me.cmb_subcontractor4.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmb_subcontractor4.Enabled = False
        Me.cmb_subcontractor4.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cmb_subcontractor4.Items.AddRange(New Object() {"工事名", "業種", "施工業者", "施工担当者", "電話番号"})
        Me.cmb_subcontractor4.Location = New System.Drawing.Point(19, 78)
        Me.cmb_subcontractor4.Name = "cmb_subcontractor4"
        Me.cmb_subcontractor4.Size = New System.Drawing.Size(105, 21)
        Me.cmb_subcontractor4.TabIndex = 55
        '
        'cmb_subcontractor_Condition3
        '
        Me.cmb_subcontractor_Condition3.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmb_subcontractor_Condition3.Enabled = False
        Me.cmb_subcontractor_Condition3.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cmb_subcontractor_Condition3.Items.AddRange(New Object() {"を含む", "を含まない", "である", "でない", "以上", "以下"})
        Me.cmb_subcontractor_Condition3.Location = New System.Drawing.Point(303, 56)
        Me.cmb_subcontractor_Condition3.Name = "cmb_subcontractor_Condition3"
        Me.cmb_subcontractor_Condition3.Size = New System.Drawing.Size(84, 20)
        Me.cmb_subcontractor_Condition3.TabIndex = 54
        '
        'cmb_subcontractor3
        '
        Me.cmb_subcontractor3.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmb_subcontractor3.Enabled = False
        Me.cmb_subcontractor3.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cmb_subcontractor3.Items.AddRange(New Object() {"工事名", "業種", "施工業者", "施工担当者", "電話番号"})
        Me.cmb_subcontractor3.Location = New System.Drawing.Point(19, 57)
        Me.cmb_subcontractor3.Name = "cmb_subcontractor3"
        Me.cmb_subcontractor3.Size = New System.Drawing.Size(105, 21)
        Me.cmb_subcontractor3.TabIndex = 52
        '
        'cmb_subcontractor_Condition2
        '
        Me.cmb_subcontractor_Condition2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmb_subcontractor_Condition2.Enabled = False
        Me.cmb_subcontractor_Condition2.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cmb_subcontractor_Condition2.Items.AddRange(New Object() {"を含む", "を含まない", "である", "でない", "以上", "以下"})
        Me.cmb_subcontractor_Condition2.Location = New System.Drawing.Point(303, 35)
        Me.cmb_subcontractor_Condition2.Name = "cmb_subcontractor_Condition2"
        Me.cmb_subcontractor_Condition2.Size = New System.Drawing.Size(84, 20)
        Me.cmb_subcontractor_Condition2.TabIndex = 51
        '
        'cmb_subcontractor2
        '
        Me.cmb_subcontractor2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmb_subcontractor2.Enabled = False
        Me.cmb_subcontractor2.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cmb_subcontractor2.Items.AddRange(New Object() {"工事名", "業種", "施工業者", "施工担当者", "電話番号"})
        Me.cmb_subcontractor2.Location = New System.Drawing.Point(19, 36)
        Me.cmb_subcontractor2.Name = "cmb_subcontractor2"
        Me.cmb_subcontractor2.Size = New System.Drawing.Size(105, 21)
        Me.cmb_subcontractor2.TabIndex = 49
        '
        'cmb_subcontractor_Condition1
        '
        Me.cmb_subcontractor_Condition1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmb_subcontractor_Condition1.Enabled = False
        Me.cmb_subcontractor_Condition1.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cmb_subcontractor_Condition1.Items.AddRange(New Object() {"を含む", "を含まない", "である", "でない", "以上", "以下"})
        Me.cmb_subcontractor_Condition1.Location = New System.Drawing.Point(303, 14)
        Me.cmb_subcontractor_Condition1.Name = "cmb_subcontractor_Condition1"
        Me.cmb_subcontractor_Condition1.Size = New System.Drawing.Size(84, 20)
        Me.cmb_subcontractor_Condition1.TabIndex = 48
        '
        'cmb_subcontractor1
        '
        Me.cmb_subcontractor1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmb_subcontractor1.Enabled = False
        Me.cmb_subcontractor1.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cmb_subcontractor1.Items.AddRange(New Object() {"工事名", "業種", "施工業者", "施工担当者", "電話番号"})
        Me.cmb_subcontractor1.Location = New System.Drawing.Point(19, 15)
        Me.cmb_subcontractor1.Name = "cmb_subcontractor1"
        Me.cmb_subcontractor1.Size = New System.Drawing.Size(105, 21)
        Me.cmb_subcontractor1.TabIndex = 46
        '
        'chk_subcontractor4
        '
        Me.chk_subcontractor4.Location = New System.Drawing.Point(4, 78)
        Me.chk_subcontractor4.Name = "chk_subcontractor4"
        Me.chk_subcontractor4.Size = New System.Drawing.Size(16, 21)
        Me.chk_subcontractor4.TabIndex = 14
        '
        'chk_subcontractor3
        '
        Me.chk_subcontractor3.Location = New System.Drawing.Point(4, 57)
        Me.chk_subcontractor3.Name = "chk_subcontractor3"
        Me.chk_subcontractor3.Size = New System.Drawing.Size(16, 21)
        Me.chk_subcontractor3.TabIndex = 13
        '
        'chk_subcontractor2
        '
        Me.chk_subcontractor2.Location = New System.Drawing.Point(4, 36)
        Me.chk_subcontractor2.Name = "chk_subcontractor2"
        Me.chk_subcontractor2.Size = New System.Drawing.Size(16, 21)
        Me.chk_subcontractor2.TabIndex = 12
        '
        'chk_subcontractor1
        '
        Me.chk_subcontractor1.Location = New System.Drawing.Point(4, 15)
        Me.chk_subcontractor1.Name = "chk_subcontractor1"
        Me.chk_subcontractor1.Size = New System.Drawing.Size(16, 21)
        Me.chk_subcontractor1.TabIndex = 11
        '
        'pic_rogo
        '
        Me.pic_rogo.BackgroundImage = My.Resources.Resources.head_rogo_a
        Me.pic_rogo.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.pic_rogo.Location = New System.Drawing.Point(730, 0)
        Me.pic_rogo.Name = "pic_rogo"
        Me.pic_rogo.Size = New System.Drawing.Size(241, 44)
        Me.pic_rogo.TabIndex = 29
        Me.pic_rogo.TabStop = False
        '
        'Button2
        '
        Me.Button2.BackgroundImage = My.Resources.Resources.to_a
        Me.Button2.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.Button2.Location = New System.Drawing.Point(16, 8)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(183, 33)
        Me.Button2.TabIndex = 5
        '
        'btn_Search_Or
        '
        Me.btn_Search_Or.BackColor = System.Drawing.Color.Gainsboro
        Me.btn_Search_Or.Location = New System.Drawing.Point(521, 46)
        Me.btn_Search_Or.Name = "btn_Search_Or"
        Me.btn_Search_Or.Size = New System.Drawing.Size(200, 34)
        Me.btn_Search_Or.TabIndex = 30
        Me.btn_Search_Or.Text = "いずれかの条件を満たして検索"
        Me.btn_Search_Or.UseVisualStyleBackColor = False
        '
        'grp_pet
        '
        Me.grp_pet.BackColor = System.Drawing.Color.FromArgb(CType(CType(130, Byte), Integer), CType(CType(195, Byte), Integer), CType(CType(240, Byte), Integer))
        Me.grp_pet.Controls.Add(Me.txt_pet_memo_1)
        Me.grp_pet.Controls.Add(Me.txt_pet_kind_1)
        Me.grp_pet.Controls.Add(Me.lbl_pet_cond)
        Me.grp_pet.Controls.Add(Me.cmb_Pet_Condition2)
        Me.grp_pet.Controls.Add(Me.cmb_Pet_Condition1)
        Me.grp_pet.Controls.Add(Me.cmb_pet1)
        Me.grp_pet.Controls.Add(Me.chk_pet2)
        Me.grp_pet.Controls.Add(Me.chk_pet1)
        Me.grp_pet.Location = New System.Drawing.Point(416, 423)
        Me.grp_pet.Name = "grp_pet"
        Me.grp_pet.Size = New System.Drawing.Size(392, 65)
        Me.grp_pet.TabIndex = 17
        Me.grp_pet.TabStop = False
        Me.grp_pet.Text = "ペット情報"
        '
        'txt_pet_memo_1
        '
        Me.txt_pet_memo_1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt_pet_memo_1.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txt_pet_memo_1.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.txt_pet_memo_1.Location = New System.Drawing.Point(8, 96)
        Me.txt_pet_memo_1.MaxLength = 40
        Me.txt_pet_memo_1.Name = "txt_pet_memo_1"
        Me.txt_pet_memo_1.Size = New System.Drawing.Size(176, 19)
        Me.txt_pet_memo_1.TabIndex = 279
        Me.txt_pet_memo_1.Visible = False
        '
        'txt_pet_kind_1
        '
        Me.txt_pet_kind_1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt_pet_kind_1.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txt_pet_kind_1.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.txt_pet_kind_1.Location = New System.Drawing.Point(8, 76)
        Me.txt_pet_kind_1.MaxLength = 40
        Me.txt_pet_kind_1.Name = "txt_pet_kind_1"
        Me.txt_pet_kind_1.Size = New System.Drawing.Size(176, 19)
        Me.txt_pet_kind_1.TabIndex = 278
        Me.txt_pet_kind_1.Visible = False
        '
        'lbl_pet_cond
        '
        Me.lbl_pet_cond.AutoSize = True
        Me.lbl_pet_cond.Location = New System.Drawing.Point(20, 42)
        Me.lbl_pet_cond.Name = "lbl_pet_cond"
        Me.lbl_pet_cond.Size = New System.Drawing.Size(72, 12)
        Me.lbl_pet_cond.TabIndex = 277
        Me.lbl_pet_cond.Text = "ペット情報あり"
        '
        'cmb_Pet_Condition2
        '
        Me.cmb_Pet_Condition2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmb_Pet_Condition2.Enabled = False
        Me.cmb_Pet_Condition2.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cmb_Pet_Condition2.Items.AddRange(New Object() {"を含む", "を含まない", "である", "でない", "以上", "以下"})
        Me.cmb_Pet_Condition2.Location = New System.Drawing.Point(303, 37)
        Me.cmb_Pet_Condition2.Name = "cmb_Pet_Condition2"
        Me.cmb_Pet_Condition2.Size = New System.Drawing.Size(84, 20)
        Me.cmb_Pet_Condition2.TabIndex = 276
        '
        'cmb_Pet_Condition1
        '
        Me.cmb_Pet_Condition1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmb_Pet_Condition1.Enabled = False
        Me.cmb_Pet_Condition1.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cmb_Pet_Condition1.Items.AddRange(New Object() {"を含む", "を含まない", "である", "でない", "以上", "以下"})
        Me.cmb_Pet_Condition1.Location = New System.Drawing.Point(303, 16)
        Me.cmb_Pet_Condition1.Name = "cmb_Pet_Condition1"
        Me.cmb_Pet_Condition1.Size = New System.Drawing.Size(84, 20)
        Me.cmb_Pet_Condition1.TabIndex = 275
        '
        'cmb_pet1
        '
        Me.cmb_pet1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmb_pet1.Enabled = False
        Me.cmb_pet1.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cmb_pet1.Items.AddRange(New Object() {"種類", "メモ"})
        Me.cmb_pet1.Location = New System.Drawing.Point(19, 16)
        Me.cmb_pet1.Name = "cmb_pet1"
        Me.cmb_pet1.Size = New System.Drawing.Size(105, 21)
        Me.cmb_pet1.TabIndex = 215
        '
        'chk_pet2
        '
        Me.chk_pet2.Location = New System.Drawing.Point(3, 35)
        Me.chk_pet2.Name = "chk_pet2"
        Me.chk_pet2.Size = New System.Drawing.Size(16, 24)
        Me.chk_pet2.TabIndex = 216
        '
        'chk_pet1
        '
        Me.chk_pet1.Location = New System.Drawing.Point(3, 14)
        Me.chk_pet1.Name = "chk_pet1"
        Me.chk_pet1.Size = New System.Drawing.Size(16, 24)
        Me.chk_pet1.TabIndex = 215
        '
        'cmb_construction_form_2
        '
        Me.cmb_construction_form_2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmb_construction_form_2.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cmb_construction_form_2.Items.AddRange(New Object() {"折衝中", "逸注"})
        Me.cmb_construction_form_2.Location = New System.Drawing.Point(189, 393)
        Me.cmb_construction_form_2.Name = "cmb_construction_form_2"
        Me.cmb_construction_form_2.Size = New System.Drawing.Size(177, 20)
        Me.cmb_construction_form_2.TabIndex = 326
        '
        'cmb_construction_form_4
        '
        Me.cmb_construction_form_4.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cmb_construction_form_4.FormattingEnabled = True
        Me.cmb_construction_form_4.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.cmb_construction_form_4.Location = New System.Drawing.Point(189, 419)
        Me.cmb_construction_form_4.Name = "cmb_construction_form_4"
        Me.cmb_construction_form_4.Size = New System.Drawing.Size(177, 20)
        Me.cmb_construction_form_4.TabIndex = 325
        '
        'cmb_construction_form_1
        '
        Me.cmb_construction_form_1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmb_construction_form_1.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cmb_construction_form_1.Items.AddRange(New Object() {"折衝中", "逸注"})
        Me.cmb_construction_form_1.Location = New System.Drawing.Point(8, 397)
        Me.cmb_construction_form_1.Name = "cmb_construction_form_1"
        Me.cmb_construction_form_1.Size = New System.Drawing.Size(177, 20)
        Me.cmb_construction_form_1.TabIndex = 324
        '
        'cmb_construction_form_3
        '
        Me.cmb_construction_form_3.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cmb_construction_form_3.FormattingEnabled = True
        Me.cmb_construction_form_3.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.cmb_construction_form_3.Location = New System.Drawing.Point(8, 420)
        Me.cmb_construction_form_3.Name = "cmb_construction_form_3"
        Me.cmb_construction_form_3.Size = New System.Drawing.Size(177, 20)
        Me.cmb_construction_form_3.TabIndex = 323
        '
        'frm_search_condition
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 12)
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(200, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(974, 644)
        Me.ControlBox = False
        Me.Controls.Add(Me.grp_construction)
        Me.Controls.Add(Me.grp_customer)
        Me.Controls.Add(Me.grp_history)
        Me.Controls.Add(Me.grp_family)
        Me.Controls.Add(Me.grp_diagnosis)
        Me.Controls.Add(Me.grp_subcontractor)
        Me.Controls.Add(Me.grp_house)
        Me.Controls.Add(Me.grp_introducer)
        Me.Controls.Add(Me.grp_pet)
        Me.Controls.Add(Me.btn_Search_Or)
        Me.Controls.Add(Me.grp_appliance)
        Me.Controls.Add(Me.pic_rogo)
        Me.Controls.Add(Me.txt_searchSQL)
        Me.Controls.Add(Me.GroupBox8)
        Me.Controls.Add(Me.btn_Search)
        Me.Controls.Add(Me.btn_Clear_Condition)
        Me.Controls.Add(Me.btn_Add_Condition)
        Me.Controls.Add(Me.Button2)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frm_search_condition"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.grp_customer.ResumeLayout(False)
        Me.grp_customer.PerformLayout()
        Me.grp_family.ResumeLayout(False)
        Me.grp_family.PerformLayout()
        Me.grp_introducer.ResumeLayout(False)
        Me.grp_introducer.PerformLayout()
        Me.GroupBox8.ResumeLayout(False)
        Me.GroupBox8.PerformLayout()
        Me.grp_history.ResumeLayout(False)
        Me.grp_history.PerformLayout()
        Me.grp_house.ResumeLayout(False)
        Me.grp_house.PerformLayout()
        Me.grp_diagnosis.ResumeLayout(False)
        Me.grp_construction.ResumeLayout(False)
        Me.grp_construction.PerformLayout()
        Me.grp_appliance.ResumeLayout(False)
        Me.grp_appliance.PerformLayout()
        Me.grp_subcontractor.ResumeLayout(False)
        Me.grp_subcontractor.PerformLayout()
        CType(Me.pic_rogo, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grp_pet.ResumeLayout(False)
        Me.grp_pet.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub


End Class
