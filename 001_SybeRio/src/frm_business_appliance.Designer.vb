<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frm_business_appliance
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
        Me.cmb_product_name = New System.Windows.Forms.ComboBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.txt_memo = New System.Windows.Forms.TextBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.cmb_article_num = New System.Windows.Forms.ComboBox
        Me.cmb_maker = New System.Windows.Forms.ComboBox
        Me.cmb_appliance = New System.Windows.Forms.ComboBox
        Me.cmb_part = New System.Windows.Forms.ComboBox
        Me.btn_regist = New System.Windows.Forms.Button
        Me.txt_color = New System.Windows.Forms.TextBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.Label31 = New System.Windows.Forms.Label
        Me.Label32 = New System.Windows.Forms.Label
        Me.Label33 = New System.Windows.Forms.Label
        Me.Label34 = New System.Windows.Forms.Label
        Me.btn_cancel = New System.Windows.Forms.Button
        Me.Label4 = New System.Windows.Forms.Label
        Me.txt_construction_name = New System.Windows.Forms.TextBox
        Me.txt_sequence_num = New System.Windows.Forms.TextBox
        Me.Label36 = New System.Windows.Forms.Label
        Me.btn_search_article_num = New System.Windows.Forms.Button
        Me.txt_article_num = New System.Windows.Forms.TextBox
        Me.Label5 = New System.Windows.Forms.Label
        Me.btn_search_product = New System.Windows.Forms.Button
        Me.txt_product_name = New System.Windows.Forms.TextBox
        Me.Label6 = New System.Windows.Forms.Label
        Me.Label7 = New System.Windows.Forms.Label
        Me.Label8 = New System.Windows.Forms.Label
        Me.SuspendLayout()
        '
        'cmb_product_name
        '
        Me.cmb_product_name.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cmb_product_name.Location = New System.Drawing.Point(111, 147)
        Me.cmb_product_name.MaxLength = 25
        Me.cmb_product_name.Name = "cmb_product_name"
        Me.cmb_product_name.Size = New System.Drawing.Size(317, 24)
        Me.cmb_product_name.TabIndex = 168
        '
        'Label3
        '
        Me.Label3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label3.Location = New System.Drawing.Point(12, 147)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(99, 24)
        Me.Label3.TabIndex = 180
        Me.Label3.Text = "商品名"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txt_memo
        '
        Me.txt_memo.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt_memo.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txt_memo.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.txt_memo.Location = New System.Drawing.Point(111, 242)
        Me.txt_memo.MaxLength = 200
        Me.txt_memo.Multiline = True
        Me.txt_memo.Name = "txt_memo"
        Me.txt_memo.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txt_memo.Size = New System.Drawing.Size(318, 67)
        Me.txt_memo.TabIndex = 171
        '
        'Label2
        '
        Me.Label2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label2.Location = New System.Drawing.Point(12, 242)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(99, 67)
        Me.Label2.TabIndex = 179
        Me.Label2.Text = "メモ" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "(200文字)"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'cmb_article_num
        '
        Me.cmb_article_num.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cmb_article_num.Location = New System.Drawing.Point(111, 194)
        Me.cmb_article_num.MaxLength = 25
        Me.cmb_article_num.Name = "cmb_article_num"
        Me.cmb_article_num.Size = New System.Drawing.Size(317, 24)
        Me.cmb_article_num.TabIndex = 169
        '
        'cmb_maker
        '
        Me.cmb_maker.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmb_maker.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cmb_maker.Location = New System.Drawing.Point(111, 76)
        Me.cmb_maker.Name = "cmb_maker"
        Me.cmb_maker.Size = New System.Drawing.Size(317, 24)
        Me.cmb_maker.TabIndex = 166
        '
        'cmb_appliance
        '
        Me.cmb_appliance.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmb_appliance.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cmb_appliance.Location = New System.Drawing.Point(111, 100)
        Me.cmb_appliance.Name = "cmb_appliance"
        Me.cmb_appliance.Size = New System.Drawing.Size(317, 24)
        Me.cmb_appliance.TabIndex = 167
        '
        'cmb_part
        '
        Me.cmb_part.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmb_part.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cmb_part.Location = New System.Drawing.Point(111, 52)
        Me.cmb_part.Name = "cmb_part"
        Me.cmb_part.Size = New System.Drawing.Size(317, 24)
        Me.cmb_part.TabIndex = 165
        '
        'btn_regist
        '
        Me.btn_regist.BackColor = System.Drawing.Color.Gainsboro
        Me.btn_regist.Location = New System.Drawing.Point(51, 327)
        Me.btn_regist.Name = "btn_regist"
        Me.btn_regist.Size = New System.Drawing.Size(132, 42)
        Me.btn_regist.TabIndex = 172
        Me.btn_regist.Text = "登録"
        Me.btn_regist.UseVisualStyleBackColor = False
        '
        'txt_color
        '
        Me.txt_color.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt_color.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txt_color.Location = New System.Drawing.Point(111, 219)
        Me.txt_color.MaxLength = 25
        Me.txt_color.Name = "txt_color"
        Me.txt_color.Size = New System.Drawing.Size(317, 23)
        Me.txt_color.TabIndex = 170
        '
        'Label1
        '
        Me.Label1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label1.Location = New System.Drawing.Point(12, 218)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(99, 24)
        Me.Label1.TabIndex = 178
        Me.Label1.Text = "色"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label31
        '
        Me.Label31.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label31.Location = New System.Drawing.Point(12, 194)
        Me.Label31.Name = "Label31"
        Me.Label31.Size = New System.Drawing.Size(99, 24)
        Me.Label31.TabIndex = 177
        Me.Label31.Text = "品番"
        Me.Label31.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label32
        '
        Me.Label32.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label32.Location = New System.Drawing.Point(12, 76)
        Me.Label32.Name = "Label32"
        Me.Label32.Size = New System.Drawing.Size(99, 24)
        Me.Label32.TabIndex = 176
        Me.Label32.Text = "メーカー"
        Me.Label32.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label33
        '
        Me.Label33.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label33.Location = New System.Drawing.Point(12, 100)
        Me.Label33.Name = "Label33"
        Me.Label33.Size = New System.Drawing.Size(99, 24)
        Me.Label33.TabIndex = 175
        Me.Label33.Text = "器具"
        Me.Label33.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label34
        '
        Me.Label34.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label34.Location = New System.Drawing.Point(12, 52)
        Me.Label34.Name = "Label34"
        Me.Label34.Size = New System.Drawing.Size(99, 24)
        Me.Label34.TabIndex = 174
        Me.Label34.Text = "部位"
        Me.Label34.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'btn_cancel
        '
        Me.btn_cancel.BackColor = System.Drawing.Color.Gainsboro
        Me.btn_cancel.Location = New System.Drawing.Point(255, 327)
        Me.btn_cancel.Name = "btn_cancel"
        Me.btn_cancel.Size = New System.Drawing.Size(132, 42)
        Me.btn_cancel.TabIndex = 173
        Me.btn_cancel.Text = "キャンセル"
        Me.btn_cancel.UseVisualStyleBackColor = False
        '
        'Label4
        '
        Me.Label4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label4.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label4.ForeColor = System.Drawing.Color.Blue
        Me.Label4.Location = New System.Drawing.Point(12, 28)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(99, 24)
        Me.Label4.TabIndex = 181
        Me.Label4.Text = "工事名"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txt_construction_name
        '
        Me.txt_construction_name.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt_construction_name.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txt_construction_name.Location = New System.Drawing.Point(111, 28)
        Me.txt_construction_name.MaxLength = 25
        Me.txt_construction_name.Name = "txt_construction_name"
        Me.txt_construction_name.Size = New System.Drawing.Size(317, 23)
        Me.txt_construction_name.TabIndex = 182
        '
        'txt_sequence_num
        '
        Me.txt_sequence_num.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt_sequence_num.Enabled = False
        Me.txt_sequence_num.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txt_sequence_num.Location = New System.Drawing.Point(111, 5)
        Me.txt_sequence_num.Name = "txt_sequence_num"
        Me.txt_sequence_num.Size = New System.Drawing.Size(317, 23)
        Me.txt_sequence_num.TabIndex = 183
        Me.txt_sequence_num.Visible = False
        '
        'Label36
        '
        Me.Label36.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label36.Location = New System.Drawing.Point(12, 5)
        Me.Label36.Name = "Label36"
        Me.Label36.Size = New System.Drawing.Size(99, 23)
        Me.Label36.TabIndex = 184
        Me.Label36.Text = "連番"
        Me.Label36.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.Label36.Visible = False
        '
        'btn_search_article_num
        '
        Me.btn_search_article_num.BackColor = System.Drawing.Color.Gainsboro
        Me.btn_search_article_num.Location = New System.Drawing.Point(361, 171)
        Me.btn_search_article_num.Name = "btn_search_article_num"
        Me.btn_search_article_num.Size = New System.Drawing.Size(65, 23)
        Me.btn_search_article_num.TabIndex = 190
        Me.btn_search_article_num.Text = "検索"
        Me.btn_search_article_num.UseVisualStyleBackColor = False
        '
        'txt_article_num
        '
        Me.txt_article_num.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt_article_num.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txt_article_num.Location = New System.Drawing.Point(111, 171)
        Me.txt_article_num.Name = "txt_article_num"
        Me.txt_article_num.Size = New System.Drawing.Size(196, 23)
        Me.txt_article_num.TabIndex = 188
        '
        'Label5
        '
        Me.Label5.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label5.Location = New System.Drawing.Point(12, 171)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(99, 23)
        Me.Label5.TabIndex = 189
        Me.Label5.Text = "品番に"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'btn_search_product
        '
        Me.btn_search_product.BackColor = System.Drawing.Color.Gainsboro
        Me.btn_search_product.Location = New System.Drawing.Point(361, 124)
        Me.btn_search_product.Name = "btn_search_product"
        Me.btn_search_product.Size = New System.Drawing.Size(65, 23)
        Me.btn_search_product.TabIndex = 187
        Me.btn_search_product.Text = "検索"
        Me.btn_search_product.UseVisualStyleBackColor = False
        '
        'txt_product_name
        '
        Me.txt_product_name.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt_product_name.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txt_product_name.Location = New System.Drawing.Point(111, 124)
        Me.txt_product_name.Name = "txt_product_name"
        Me.txt_product_name.Size = New System.Drawing.Size(196, 23)
        Me.txt_product_name.TabIndex = 185
        '
        'Label6
        '
        Me.Label6.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label6.Location = New System.Drawing.Point(12, 124)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(99, 23)
        Me.Label6.TabIndex = 186
        Me.Label6.Text = "商品名に"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label7
        '
        Me.Label7.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label7.Location = New System.Drawing.Point(307, 124)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(53, 23)
        Me.Label7.TabIndex = 292
        Me.Label7.Text = "を含む"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label8
        '
        Me.Label8.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label8.Location = New System.Drawing.Point(307, 171)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(53, 23)
        Me.Label8.TabIndex = 293
        Me.Label8.Text = "を含む"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'frm_business_appliance
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Inherit
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(440, 384)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.btn_search_article_num)
        Me.Controls.Add(Me.txt_article_num)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.btn_search_product)
        Me.Controls.Add(Me.txt_product_name)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.txt_sequence_num)
        Me.Controls.Add(Me.Label36)
        Me.Controls.Add(Me.txt_construction_name)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.cmb_product_name)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.txt_memo)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.cmb_article_num)
        Me.Controls.Add(Me.cmb_maker)
        Me.Controls.Add(Me.cmb_appliance)
        Me.Controls.Add(Me.cmb_part)
        Me.Controls.Add(Me.btn_regist)
        Me.Controls.Add(Me.txt_color)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.Label31)
        Me.Controls.Add(Me.Label32)
        Me.Controls.Add(Me.Label33)
        Me.Controls.Add(Me.Label34)
        Me.Controls.Add(Me.btn_cancel)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frm_business_appliance"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "器具情報登録"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents cmb_product_name As System.Windows.Forms.ComboBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents txt_memo As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents cmb_article_num As System.Windows.Forms.ComboBox
    Friend WithEvents cmb_maker As System.Windows.Forms.ComboBox
    Friend WithEvents cmb_appliance As System.Windows.Forms.ComboBox
    Friend WithEvents cmb_part As System.Windows.Forms.ComboBox
    Friend WithEvents btn_regist As System.Windows.Forms.Button
    Friend WithEvents txt_color As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label31 As System.Windows.Forms.Label
    Friend WithEvents Label32 As System.Windows.Forms.Label
    Friend WithEvents Label33 As System.Windows.Forms.Label
    Friend WithEvents Label34 As System.Windows.Forms.Label
    Friend WithEvents btn_cancel As System.Windows.Forms.Button
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents txt_construction_name As System.Windows.Forms.TextBox
    Friend WithEvents txt_sequence_num As System.Windows.Forms.TextBox
    Friend WithEvents Label36 As System.Windows.Forms.Label
    Friend WithEvents btn_search_article_num As System.Windows.Forms.Button
    Friend WithEvents txt_article_num As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents btn_search_product As System.Windows.Forms.Button
    Friend WithEvents txt_product_name As System.Windows.Forms.TextBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
End Class
