<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frm_customer_history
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
        Me.cmb_year = New System.Windows.Forms.ComboBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.cmb_month = New System.Windows.Forms.ComboBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.cmb_day = New System.Windows.Forms.ComboBox
        Me.Label4 = New System.Windows.Forms.Label
        Me.Label5 = New System.Windows.Forms.Label
        Me.cmb_kind = New System.Windows.Forms.ComboBox
        Me.Label6 = New System.Windows.Forms.Label
        Me.txt_subject = New System.Windows.Forms.TextBox
        Me.Label7 = New System.Windows.Forms.Label
        Me.cmb_salesman = New System.Windows.Forms.ComboBox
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
        Me.Label1.Text = "日付"
        '
        'cmb_year
        '
        Me.cmb_year.Location = New System.Drawing.Point(130, 14)
        Me.cmb_year.Name = "cmb_year"
        Me.cmb_year.Size = New System.Drawing.Size(60, 20)
        Me.cmb_year.TabIndex = 2
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(196, 18)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(12, 12)
        Me.Label2.TabIndex = 3
        Me.Label2.Text = "年"
        '
        'cmb_month
        '
        Me.cmb_month.Items.AddRange(New Object() {"01", "02", "03", "04", "05", "06", "07", "08", "09", "10", "11", "12"})
        Me.cmb_month.Location = New System.Drawing.Point(210, 14)
        Me.cmb_month.Name = "cmb_month"
        Me.cmb_month.Size = New System.Drawing.Size(45, 20)
        Me.cmb_month.TabIndex = 4
        '
        'Label3
        '
        Me.Label3.Location = New System.Drawing.Point(261, 18)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(12, 12)
        Me.Label3.TabIndex = 5
        Me.Label3.Text = "月"
        '
        'cmb_day
        '
        Me.cmb_day.Items.AddRange(New Object() {"01", "02", "03", "04", "05", "06", "07", "08", "09", "10", "11", "12", "13", "14", "15", "16", "17", "18", "19", "20", "21", "22", "23", "24", "25", "26", "27", "28", "29", "30", "31"})
        Me.cmb_day.Location = New System.Drawing.Point(275, 14)
        Me.cmb_day.Name = "cmb_day"
        Me.cmb_day.Size = New System.Drawing.Size(45, 20)
        Me.cmb_day.TabIndex = 6
        '
        'Label4
        '
        Me.Label4.Location = New System.Drawing.Point(326, 18)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(12, 12)
        Me.Label4.TabIndex = 7
        Me.Label4.Text = "日"
        '
        'Label5
        '
        Me.Label5.Location = New System.Drawing.Point(20, 46)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(104, 12)
        Me.Label5.TabIndex = 8
        Me.Label5.Text = "種別"
        '
        'cmb_kind
        '
        Me.cmb_kind.Location = New System.Drawing.Point(130, 42)
        Me.cmb_kind.Name = "cmb_kind"
        Me.cmb_kind.Size = New System.Drawing.Size(150, 20)
        Me.cmb_kind.TabIndex = 9
        '
        'Label6
        '
        Me.Label6.Location = New System.Drawing.Point(20, 74)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(104, 12)
        Me.Label6.TabIndex = 10
        Me.Label6.Text = "件名"
        '
        'txt_subject
        '
        Me.txt_subject.Location = New System.Drawing.Point(130, 70)
        Me.txt_subject.Name = "txt_subject"
        Me.txt_subject.Size = New System.Drawing.Size(360, 19)
        Me.txt_subject.TabIndex = 11
        '
        'Label7
        '
        Me.Label7.Location = New System.Drawing.Point(20, 102)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(104, 12)
        Me.Label7.TabIndex = 12
        Me.Label7.Text = "担当者"
        '
        'cmb_salesman
        '
        Me.cmb_salesman.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmb_salesman.Location = New System.Drawing.Point(130, 98)
        Me.cmb_salesman.Name = "cmb_salesman"
        Me.cmb_salesman.Size = New System.Drawing.Size(150, 20)
        Me.cmb_salesman.TabIndex = 13
        '
        'Label8
        '
        Me.Label8.Location = New System.Drawing.Point(20, 130)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(104, 12)
        Me.Label8.TabIndex = 14
        Me.Label8.Text = "メモ"
        '
        'txt_memo
        '
        Me.txt_memo.Location = New System.Drawing.Point(130, 126)
        Me.txt_memo.Multiline = True
        Me.txt_memo.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txt_memo.Name = "txt_memo"
        Me.txt_memo.Size = New System.Drawing.Size(360, 80)
        Me.txt_memo.TabIndex = 15
        '
        'btn_regist
        '
        Me.btn_regist.BackColor = System.Drawing.Color.Gainsboro
        Me.btn_regist.Location = New System.Drawing.Point(270, 260)
        Me.btn_regist.Name = "btn_regist"
        Me.btn_regist.Size = New System.Drawing.Size(110, 28)
        Me.btn_regist.TabIndex = 16
        Me.btn_regist.Text = "登録する"
        Me.btn_regist.UseVisualStyleBackColor = False
        '
        'btn_cancel
        '
        Me.btn_cancel.BackColor = System.Drawing.Color.Gainsboro
        Me.btn_cancel.Location = New System.Drawing.Point(390, 260)
        Me.btn_cancel.Name = "btn_cancel"
        Me.btn_cancel.Size = New System.Drawing.Size(110, 28)
        Me.btn_cancel.TabIndex = 17
        Me.btn_cancel.Text = "キャンセル"
        Me.btn_cancel.UseVisualStyleBackColor = False
        '
        'frm_customer_history
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(200, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(520, 300)
        Me.Controls.Add(Me.btn_cancel)
        Me.Controls.Add(Me.btn_regist)
        Me.Controls.Add(Me.txt_memo)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.cmb_salesman)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.txt_subject)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.cmb_kind)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.cmb_day)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.cmb_month)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.cmb_year)
        Me.Controls.Add(Me.Label1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frm_customer_history"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "販売履歴登録"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents cmb_year As System.Windows.Forms.ComboBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents cmb_month As System.Windows.Forms.ComboBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents cmb_day As System.Windows.Forms.ComboBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents cmb_kind As System.Windows.Forms.ComboBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents txt_subject As System.Windows.Forms.TextBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents cmb_salesman As System.Windows.Forms.ComboBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents txt_memo As System.Windows.Forms.TextBox
    Friend WithEvents btn_regist As System.Windows.Forms.Button
    Friend WithEvents btn_cancel As System.Windows.Forms.Button
End Class
