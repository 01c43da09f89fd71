<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frm_Own_Company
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
        Me.Button1 = New System.Windows.Forms.Button
        Me.pic_head_rogo = New System.Windows.Forms.PictureBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.txt_company = New System.Windows.Forms.TextBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.txt_zip_top = New System.Windows.Forms.TextBox
        Me.Label4 = New System.Windows.Forms.Label
        Me.txt_zip_bottom = New System.Windows.Forms.TextBox
        Me.btn_zip_search = New System.Windows.Forms.Button
        Me.Label5 = New System.Windows.Forms.Label
        Me.txt_address1 = New System.Windows.Forms.TextBox
        Me.Label6 = New System.Windows.Forms.Label
        Me.txt_address2 = New System.Windows.Forms.TextBox
        Me.Label7 = New System.Windows.Forms.Label
        Me.txt_phone_top = New System.Windows.Forms.TextBox
        Me.Label8 = New System.Windows.Forms.Label
        Me.txt_phone_middle = New System.Windows.Forms.TextBox
        Me.Label9 = New System.Windows.Forms.Label
        Me.txt_phone_bottom = New System.Windows.Forms.TextBox
        Me.Label10 = New System.Windows.Forms.Label
        Me.txt_fax_top = New System.Windows.Forms.TextBox
        Me.Label11 = New System.Windows.Forms.Label
        Me.txt_fax_middle = New System.Windows.Forms.TextBox
        Me.Label12 = New System.Windows.Forms.Label
        Me.txt_fax_bottom = New System.Windows.Forms.TextBox
        Me.Label13 = New System.Windows.Forms.Label
        Me.txt_mail_top = New System.Windows.Forms.TextBox
        Me.Label14 = New System.Windows.Forms.Label
        Me.txt_mail_bottom = New System.Windows.Forms.TextBox
        Me.Label15 = New System.Windows.Forms.Label
        Me.txt_free_top = New System.Windows.Forms.TextBox
        Me.Label16 = New System.Windows.Forms.Label
        Me.txt_free_middle = New System.Windows.Forms.TextBox
        Me.Label17 = New System.Windows.Forms.Label
        Me.txt_free_bottom = New System.Windows.Forms.TextBox
        Me.Label18 = New System.Windows.Forms.Label
        Me.txt_number = New System.Windows.Forms.TextBox
        Me.Label19 = New System.Windows.Forms.Label
        Me.Pic_rogo = New System.Windows.Forms.PictureBox
        Me.btn_rogo_add = New System.Windows.Forms.Button
        Me.btn_rogo_clear = New System.Windows.Forms.Button
        Me.btn_edit = New System.Windows.Forms.Button
        Me.btn_modify = New System.Windows.Forms.Button
        Me.btn_cancel = New System.Windows.Forms.Button
        Me.ofd_rogo = New System.Windows.Forms.OpenFileDialog
        CType(Me.pic_head_rogo, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Pic_rogo, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Button1
        '
        Me.Button1.BackgroundImage = My.Resources.Resources.to_c
        Me.Button1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.Button1.Location = New System.Drawing.Point(16, 8)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(181, 34)
        Me.Button1.TabIndex = 1
        '
        'pic_head_rogo
        '
        Me.pic_head_rogo.BackgroundImage = My.Resources.Resources.head_rogo_c
        Me.pic_head_rogo.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.pic_head_rogo.Location = New System.Drawing.Point(730, 0)
        Me.pic_head_rogo.Name = "pic_head_rogo"
        Me.pic_head_rogo.Size = New System.Drawing.Size(241, 44)
        Me.pic_head_rogo.TabIndex = 2
        Me.pic_head_rogo.TabStop = False
        '
        'Label1
        '
        Me.Label1.Font = New System.Drawing.Font("MS UI Gothic", 15.75!, System.Drawing.FontStyle.Bold)
        Me.Label1.Location = New System.Drawing.Point(12, 67)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(400, 22)
        Me.Label1.TabIndex = 3
        Me.Label1.Text = "自社情報管理"
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(20, 107)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(104, 12)
        Me.Label2.TabIndex = 4
        Me.Label2.Text = "会社名"
        '
        'txt_company
        '
        Me.txt_company.Location = New System.Drawing.Point(130, 103)
        Me.txt_company.Name = "txt_company"
        Me.txt_company.Size = New System.Drawing.Size(300, 19)
        Me.txt_company.TabIndex = 5
        '
        'Label3
        '
        Me.Label3.Location = New System.Drawing.Point(20, 135)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(104, 12)
        Me.Label3.TabIndex = 6
        Me.Label3.Text = "郵便番号"
        '
        'txt_zip_top
        '
        Me.txt_zip_top.Location = New System.Drawing.Point(130, 131)
        Me.txt_zip_top.MaxLength = 3
        Me.txt_zip_top.Name = "txt_zip_top"
        Me.txt_zip_top.Size = New System.Drawing.Size(35, 19)
        Me.txt_zip_top.TabIndex = 7
        '
        'Label4
        '
        Me.Label4.Location = New System.Drawing.Point(171, 135)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(12, 12)
        Me.Label4.TabIndex = 8
        Me.Label4.Text = "-"
        '
        'txt_zip_bottom
        '
        Me.txt_zip_bottom.Location = New System.Drawing.Point(185, 131)
        Me.txt_zip_bottom.MaxLength = 4
        Me.txt_zip_bottom.Name = "txt_zip_bottom"
        Me.txt_zip_bottom.Size = New System.Drawing.Size(45, 19)
        Me.txt_zip_bottom.TabIndex = 9
        '
        'btn_zip_search
        '
        Me.btn_zip_search.BackColor = System.Drawing.Color.Gainsboro
        Me.btn_zip_search.Location = New System.Drawing.Point(236, 131)
        Me.btn_zip_search.Name = "btn_zip_search"
        Me.btn_zip_search.Size = New System.Drawing.Size(80, 22)
        Me.btn_zip_search.TabIndex = 10
        Me.btn_zip_search.Text = "住所検索"
        Me.btn_zip_search.UseVisualStyleBackColor = False
        '
        'Label5
        '
        Me.Label5.Location = New System.Drawing.Point(20, 163)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(104, 12)
        Me.Label5.TabIndex = 11
        Me.Label5.Text = "住所"
        '
        'txt_address1
        '
        Me.txt_address1.Location = New System.Drawing.Point(130, 159)
        Me.txt_address1.Name = "txt_address1"
        Me.txt_address1.Size = New System.Drawing.Size(400, 19)
        Me.txt_address1.TabIndex = 12
        '
        'Label6
        '
        Me.Label6.Location = New System.Drawing.Point(20, 191)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(104, 12)
        Me.Label6.TabIndex = 13
        Me.Label6.Text = "ビル名など"
        '
        'txt_address2
        '
        Me.txt_address2.Location = New System.Drawing.Point(130, 187)
        Me.txt_address2.Name = "txt_address2"
        Me.txt_address2.Size = New System.Drawing.Size(400, 19)
        Me.txt_address2.TabIndex = 14
        '
        'Label7
        '
        Me.Label7.Location = New System.Drawing.Point(20, 219)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(104, 12)
        Me.Label7.TabIndex = 15
        Me.Label7.Text = "電話番号"
        '
        'txt_phone_top
        '
        Me.txt_phone_top.Location = New System.Drawing.Point(130, 215)
        Me.txt_phone_top.Name = "txt_phone_top"
        Me.txt_phone_top.Size = New System.Drawing.Size(45, 19)
        Me.txt_phone_top.TabIndex = 16
        '
        'Label8
        '
        Me.Label8.Location = New System.Drawing.Point(181, 219)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(12, 12)
        Me.Label8.TabIndex = 17
        Me.Label8.Text = "-"
        '
        'txt_phone_middle
        '
        Me.txt_phone_middle.Location = New System.Drawing.Point(195, 215)
        Me.txt_phone_middle.Name = "txt_phone_middle"
        Me.txt_phone_middle.Size = New System.Drawing.Size(45, 19)
        Me.txt_phone_middle.TabIndex = 18
        '
        'Label9
        '
        Me.Label9.Location = New System.Drawing.Point(246, 219)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(12, 12)
        Me.Label9.TabIndex = 19
        Me.Label9.Text = "-"
        '
        'txt_phone_bottom
        '
        Me.txt_phone_bottom.Location = New System.Drawing.Point(260, 215)
        Me.txt_phone_bottom.Name = "txt_phone_bottom"
        Me.txt_phone_bottom.Size = New System.Drawing.Size(45, 19)
        Me.txt_phone_bottom.TabIndex = 20
        '
        'Label10
        '
        Me.Label10.Location = New System.Drawing.Point(20, 247)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(104, 12)
        Me.Label10.TabIndex = 21
        Me.Label10.Text = "FAX"
        '
        'txt_fax_top
        '
        Me.txt_fax_top.Location = New System.Drawing.Point(130, 243)
        Me.txt_fax_top.Name = "txt_fax_top"
        Me.txt_fax_top.Size = New System.Drawing.Size(45, 19)
        Me.txt_fax_top.TabIndex = 22
        '
        'Label11
        '
        Me.Label11.Location = New System.Drawing.Point(181, 247)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(12, 12)
        Me.Label11.TabIndex = 23
        Me.Label11.Text = "-"
        '
        'txt_fax_middle
        '
        Me.txt_fax_middle.Location = New System.Drawing.Point(195, 243)
        Me.txt_fax_middle.Name = "txt_fax_middle"
        Me.txt_fax_middle.Size = New System.Drawing.Size(45, 19)
        Me.txt_fax_middle.TabIndex = 24
        '
        'Label12
        '
        Me.Label12.Location = New System.Drawing.Point(246, 247)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(12, 12)
        Me.Label12.TabIndex = 25
        Me.Label12.Text = "-"
        '
        'txt_fax_bottom
        '
        Me.txt_fax_bottom.Location = New System.Drawing.Point(260, 243)
        Me.txt_fax_bottom.Name = "txt_fax_bottom"
        Me.txt_fax_bottom.Size = New System.Drawing.Size(45, 19)
        Me.txt_fax_bottom.TabIndex = 26
        '
        'Label13
        '
        Me.Label13.Location = New System.Drawing.Point(20, 275)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(104, 12)
        Me.Label13.TabIndex = 27
        Me.Label13.Text = "メール"
        '
        'txt_mail_top
        '
        Me.txt_mail_top.Location = New System.Drawing.Point(130, 271)
        Me.txt_mail_top.Name = "txt_mail_top"
        Me.txt_mail_top.Size = New System.Drawing.Size(140, 19)
        Me.txt_mail_top.TabIndex = 28
        '
        'Label14
        '
        Me.Label14.Location = New System.Drawing.Point(276, 275)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(12, 12)
        Me.Label14.TabIndex = 29
        Me.Label14.Text = "@"
        '
        'txt_mail_bottom
        '
        Me.txt_mail_bottom.Location = New System.Drawing.Point(290, 271)
        Me.txt_mail_bottom.Name = "txt_mail_bottom"
        Me.txt_mail_bottom.Size = New System.Drawing.Size(160, 19)
        Me.txt_mail_bottom.TabIndex = 30
        '
        'Label15
        '
        Me.Label15.Location = New System.Drawing.Point(20, 303)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(104, 12)
        Me.Label15.TabIndex = 31
        Me.Label15.Text = "フリーダイヤル"
        '
        'txt_free_top
        '
        Me.txt_free_top.Location = New System.Drawing.Point(130, 299)
        Me.txt_free_top.Name = "txt_free_top"
        Me.txt_free_top.Size = New System.Drawing.Size(45, 19)
        Me.txt_free_top.TabIndex = 32
        '
        'Label16
        '
        Me.Label16.Location = New System.Drawing.Point(181, 303)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(12, 12)
        Me.Label16.TabIndex = 33
        Me.Label16.Text = "-"
        '
        'txt_free_middle
        '
        Me.txt_free_middle.Location = New System.Drawing.Point(195, 299)
        Me.txt_free_middle.Name = "txt_free_middle"
        Me.txt_free_middle.Size = New System.Drawing.Size(45, 19)
        Me.txt_free_middle.TabIndex = 34
        '
        'Label17
        '
        Me.Label17.Location = New System.Drawing.Point(246, 303)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(12, 12)
        Me.Label17.TabIndex = 35
        Me.Label17.Text = "-"
        '
        'txt_free_bottom
        '
        Me.txt_free_bottom.Location = New System.Drawing.Point(260, 299)
        Me.txt_free_bottom.Name = "txt_free_bottom"
        Me.txt_free_bottom.Size = New System.Drawing.Size(45, 19)
        Me.txt_free_bottom.TabIndex = 36
        '
        'Label18
        '
        Me.Label18.Location = New System.Drawing.Point(20, 331)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(104, 12)
        Me.Label18.TabIndex = 37
        Me.Label18.Text = "会員番号"
        '
        'txt_number
        '
        Me.txt_number.Location = New System.Drawing.Point(130, 327)
        Me.txt_number.Name = "txt_number"
        Me.txt_number.Size = New System.Drawing.Size(150, 19)
        Me.txt_number.TabIndex = 38
        '
        'Label19
        '
        Me.Label19.Location = New System.Drawing.Point(20, 359)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(100, 12)
        Me.Label19.TabIndex = 39
        Me.Label19.Text = "ロゴ"
        '
        'Pic_rogo
        '
        Me.Pic_rogo.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Pic_rogo.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.Pic_rogo.Location = New System.Drawing.Point(130, 355)
        Me.Pic_rogo.Name = "Pic_rogo"
        Me.Pic_rogo.Size = New System.Drawing.Size(240, 80)
        Me.Pic_rogo.TabIndex = 40
        Me.Pic_rogo.TabStop = False
        '
        'btn_rogo_add
        '
        Me.btn_rogo_add.BackColor = System.Drawing.Color.Gainsboro
        Me.btn_rogo_add.Location = New System.Drawing.Point(380, 355)
        Me.btn_rogo_add.Name = "btn_rogo_add"
        Me.btn_rogo_add.Size = New System.Drawing.Size(100, 26)
        Me.btn_rogo_add.TabIndex = 41
        Me.btn_rogo_add.Text = "ロゴ追加"
        Me.btn_rogo_add.UseVisualStyleBackColor = False
        '
        'btn_rogo_clear
        '
        Me.btn_rogo_clear.BackColor = System.Drawing.Color.Gainsboro
        Me.btn_rogo_clear.Location = New System.Drawing.Point(380, 387)
        Me.btn_rogo_clear.Name = "btn_rogo_clear"
        Me.btn_rogo_clear.Size = New System.Drawing.Size(100, 26)
        Me.btn_rogo_clear.TabIndex = 42
        Me.btn_rogo_clear.Text = "ロゴクリア"
        Me.btn_rogo_clear.UseVisualStyleBackColor = False
        '
        'btn_edit
        '
        Me.btn_edit.BackColor = System.Drawing.Color.Gainsboro
        Me.btn_edit.Location = New System.Drawing.Point(130, 455)
        Me.btn_edit.Name = "btn_edit"
        Me.btn_edit.Size = New System.Drawing.Size(100, 30)
        Me.btn_edit.TabIndex = 43
        Me.btn_edit.Text = "編集する"
        Me.btn_edit.UseVisualStyleBackColor = False
        '
        'btn_modify
        '
        Me.btn_modify.BackColor = System.Drawing.Color.Gainsboro
        Me.btn_modify.Location = New System.Drawing.Point(240, 455)
        Me.btn_modify.Name = "btn_modify"
        Me.btn_modify.Size = New System.Drawing.Size(100, 30)
        Me.btn_modify.TabIndex = 44
        Me.btn_modify.Text = "保存する"
        Me.btn_modify.UseVisualStyleBackColor = False
        '
        'btn_cancel
        '
        Me.btn_cancel.BackColor = System.Drawing.Color.Gainsboro
        Me.btn_cancel.Location = New System.Drawing.Point(350, 455)
        Me.btn_cancel.Name = "btn_cancel"
        Me.btn_cancel.Size = New System.Drawing.Size(100, 30)
        Me.btn_cancel.TabIndex = 45
        Me.btn_cancel.Text = "キャンセル"
        Me.btn_cancel.UseVisualStyleBackColor = False
        '
        'ofd_rogo
        '
        Me.ofd_rogo.Filter = "画像ファイル(*.bmp;*.jpg;*.gif;*.png)|*.bmp;*.jpg;*.gif;*.png"
        '
        'frm_Own_Company
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(220, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(230, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(974, 724)
        Me.ControlBox = False
        Me.Controls.Add(Me.btn_cancel)
        Me.Controls.Add(Me.btn_modify)
        Me.Controls.Add(Me.btn_edit)
        Me.Controls.Add(Me.btn_rogo_clear)
        Me.Controls.Add(Me.btn_rogo_add)
        Me.Controls.Add(Me.Pic_rogo)
        Me.Controls.Add(Me.Label19)
        Me.Controls.Add(Me.txt_number)
        Me.Controls.Add(Me.Label18)
        Me.Controls.Add(Me.txt_free_bottom)
        Me.Controls.Add(Me.Label17)
        Me.Controls.Add(Me.txt_free_middle)
        Me.Controls.Add(Me.Label16)
        Me.Controls.Add(Me.txt_free_top)
        Me.Controls.Add(Me.Label15)
        Me.Controls.Add(Me.txt_mail_bottom)
        Me.Controls.Add(Me.Label14)
        Me.Controls.Add(Me.txt_mail_top)
        Me.Controls.Add(Me.Label13)
        Me.Controls.Add(Me.txt_fax_bottom)
        Me.Controls.Add(Me.Label12)
        Me.Controls.Add(Me.txt_fax_middle)
        Me.Controls.Add(Me.Label11)
        Me.Controls.Add(Me.txt_fax_top)
        Me.Controls.Add(Me.Label10)
        Me.Controls.Add(Me.txt_phone_bottom)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.txt_phone_middle)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.txt_phone_top)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.txt_address2)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.txt_address1)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.btn_zip_search)
        Me.Controls.Add(Me.txt_zip_bottom)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.txt_zip_top)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.txt_company)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.pic_head_rogo)
        Me.Controls.Add(Me.Button1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frm_Own_Company"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        CType(Me.pic_head_rogo, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Pic_rogo, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents pic_head_rogo As System.Windows.Forms.PictureBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents txt_company As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents txt_zip_top As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents txt_zip_bottom As System.Windows.Forms.TextBox
    Friend WithEvents btn_zip_search As System.Windows.Forms.Button
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents txt_address1 As System.Windows.Forms.TextBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents txt_address2 As System.Windows.Forms.TextBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents txt_phone_top As System.Windows.Forms.TextBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents txt_phone_middle As System.Windows.Forms.TextBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents txt_phone_bottom As System.Windows.Forms.TextBox
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents txt_fax_top As System.Windows.Forms.TextBox
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents txt_fax_middle As System.Windows.Forms.TextBox
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents txt_fax_bottom As System.Windows.Forms.TextBox
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents txt_mail_top As System.Windows.Forms.TextBox
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents txt_mail_bottom As System.Windows.Forms.TextBox
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents txt_free_top As System.Windows.Forms.TextBox
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents txt_free_middle As System.Windows.Forms.TextBox
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents txt_free_bottom As System.Windows.Forms.TextBox
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents txt_number As System.Windows.Forms.TextBox
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents Pic_rogo As System.Windows.Forms.PictureBox
    Friend WithEvents btn_rogo_add As System.Windows.Forms.Button
    Friend WithEvents btn_rogo_clear As System.Windows.Forms.Button
    Friend WithEvents btn_edit As System.Windows.Forms.Button
    Friend WithEvents btn_modify As System.Windows.Forms.Button
    Friend WithEvents btn_cancel As System.Windows.Forms.Button
    Friend WithEvents ofd_rogo As System.Windows.Forms.OpenFileDialog
End Class
