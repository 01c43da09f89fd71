<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frm_appliance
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
        Me.cmb_construction_name = New System.Windows.Forms.ComboBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.cmb_part = New System.Windows.Forms.ComboBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.cmb_appliance = New System.Windows.Forms.ComboBox
        Me.Label4 = New System.Windows.Forms.Label
        Me.cmb_maker = New System.Windows.Forms.ComboBox
        Me.Label5 = New System.Windows.Forms.Label
        Me.cmb_article_num = New System.Windows.Forms.ComboBox
        Me.Label6 = New System.Windows.Forms.Label
        Me.cmb_product_name = New System.Windows.Forms.ComboBox
        Me.Label7 = New System.Windows.Forms.Label
        Me.txt_color = New System.Windows.Forms.TextBox
        Me.Label8 = New System.Windows.Forms.Label
        Me.txt_memo = New System.Windows.Forms.TextBox
        Me.btn_regist = New System.Windows.Forms.Button
        Me.btn_cancel = New System.Windows.Forms.Button
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(20, 18)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(104, 12)
        Me.Label1.TabIndex = 1
        Me.Label1.Text = "工事名"
        '
        'cmb_construction_name
        '
        Me.cmb_construction_name.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmb_construction_name.Location = New System.Drawing.Point(130, 14)
        Me.cmb_construction_name.Name = "cmb_construction_name"
        Me.cmb_construction_name.Size = New System.Drawing.Size(300, 20)
        Me.cmb_construction_name.TabIndex = 2
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(20, 46)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(104, 12)
        Me.Label2.TabIndex = 3
        Me.Label2.Text = "部位"
        '
        'cmb_part
        '
        Me.cmb_part.Location = New System.Drawing.Point(130, 42)
        Me.cmb_part.Name = "cmb_part"
        Me.cmb_part.Size = New System.Drawing.Size(200, 20)
        Me.cmb_part.TabIndex = 4
        '
        'Label3
        '
        Me.Label3.Location = New System.Drawing.Point(20, 74)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(104, 12)
        Me.Label3.TabIndex = 5
        Me.Label3.Text = "機器"
        '
        'cmb_appliance
        '
        Me.cmb_appliance.Location = New System.Drawing.Point(130, 70)
        Me.cmb_appliance.Name = "cmb_appliance"
        Me.cmb_appliance.Size = New System.Drawing.Size(200, 20)
        Me.cmb_appliance.TabIndex = 6
        '
        'Label4
        '
        Me.Label4.Location = New System.Drawing.Point(20, 102)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(104, 12)
        Me.Label4.TabIndex = 7
        Me.Label4.Text = "メーカー"
        '
        'cmb_maker
        '
        Me.cmb_maker.Location = New System.Drawing.Point(130, 98)
        Me.cmb_maker.Name = "cmb_maker"
        Me.cmb_maker.Size = New System.Drawing.Size(200, 20)
        Me.cmb_maker.TabIndex = 8
        '
        'Label5
        '
        Me.Label5.Location = New System.Drawing.Point(20, 130)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(104, 12)
        Me.Label5.TabIndex = 9
        Me.Label5.Text = "品番"
        '
        'cmb_article_num
        '
        Me.cmb_article_num.Location = New System.Drawing.Point(130, 126)
        Me.cmb_article_num.Name = "cmb_article_num"
        Me.cmb_article_num.Size = New System.Drawing.Size(200, 20)
        Me.cmb_article_num.TabIndex = 10
        '
        'Label6
        '
        Me.Label6.Location = New System.Drawing.Point(20, 158)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(104, 12)
        Me.Label6.TabIndex = 11
        Me.Label6.Text = "商品名"
        '
        'cmb_product_name
        '
        Me.cmb_product_name.Location = New System.Drawing.Point(130, 154)
        Me.cmb_product_name.Name = "cmb_product_name"
        Me.cmb_product_name.Size = New System.Drawing.Size(300, 20)
        Me.cmb_product_name.TabIndex = 12
        '
        'Label7
        '
        Me.Label7.Location = New System.Drawing.Point(20, 186)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(104, 12)
        Me.Label7.TabIndex = 13
        Me.Label7.Text = "色"
        '
        'txt_color
        '
        Me.txt_color.Location = New System.Drawing.Point(130, 182)
        Me.txt_color.Name = "txt_color"
        Me.txt_color.Size = New System.Drawing.Size(150, 19)
        Me.txt_color.TabIndex = 14
        '
        'Label8
        '
        Me.Label8.Location = New System.Drawing.Point(20, 214)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(104, 12)
        Me.Label8.TabIndex = 15
        Me.Label8.Text = "メモ"
        '
        'txt_memo
        '
        Me.txt_memo.Location = New System.Drawing.Point(130, 210)
        Me.txt_memo.Multiline = True
        Me.txt_memo.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txt_memo.Name = "txt_memo"
        Me.txt_memo.Size = New System.Drawing.Size(400, 50)
        Me.txt_memo.TabIndex = 16
        '
        'btn_regist
        '
        Me.btn_regist.BackColor = System.Drawing.Color.Gainsboro
        Me.btn_regist.Location = New System.Drawing.Point(318, 290)
        Me.btn_regist.Name = "btn_regist"
        Me.btn_regist.Size = New System.Drawing.Size(110, 28)
        Me.btn_regist.TabIndex = 17
        Me.btn_regist.Text = "登録する"
        Me.btn_regist.UseVisualStyleBackColor = False
        '
        'btn_cancel
        '
        Me.btn_cancel.BackColor = System.Drawing.Color.Gainsboro
        Me.btn_cancel.Location = New System.Drawing.Point(438, 290)
        Me.btn_cancel.Name = "btn_cancel"
        Me.btn_cancel.Size = New System.Drawing.Size(110, 28)
        Me.btn_cancel.TabIndex = 18
        Me.btn_cancel.Text = "キャンセル"
        Me.btn_cancel.UseVisualStyleBackColor = False
        '
        'frm_appliance
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(200, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(560, 330)
        Me.Controls.Add(Me.btn_cancel)
        Me.Controls.Add(Me.btn_regist)
        Me.Controls.Add(Me.txt_memo)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.txt_color)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.cmb_product_name)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.cmb_article_num)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.cmb_maker)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.cmb_appliance)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.cmb_part)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.cmb_construction_name)
        Me.Controls.Add(Me.Label1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frm_appliance"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "機器情報登録"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents cmb_construction_name As System.Windows.Forms.ComboBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents cmb_part As System.Windows.Forms.ComboBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents cmb_appliance As System.Windows.Forms.ComboBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents cmb_maker As System.Windows.Forms.ComboBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents cmb_article_num As System.Windows.Forms.ComboBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents cmb_product_name As System.Windows.Forms.ComboBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents txt_color As System.Windows.Forms.TextBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents txt_memo As System.Windows.Forms.TextBox
    Friend WithEvents btn_regist As System.Windows.Forms.Button
    Friend WithEvents btn_cancel As System.Windows.Forms.Button
End Class
