<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frm_customer_pet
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

    'Windows フォーム デザイナーで必要です。
    Private components As System.ComponentModel.IContainer

    '注意: 以下のプロシージャは Windows フォーム デザイナーで必要です。
    'Windows フォーム デザイナーを使用して変更できます。  
    'コード エディターを使って変更しないでください。
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents btn_Regist As System.Windows.Forms.Button
    Friend WithEvents btn_Cancel As System.Windows.Forms.Button
    Friend WithEvents txt_kind As System.Windows.Forms.TextBox
    Friend WithEvents txt_memo As System.Windows.Forms.TextBox
    Friend WithEvents lbl_kind As System.Windows.Forms.Label
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.btn_Regist = New System.Windows.Forms.Button
        Me.btn_Cancel = New System.Windows.Forms.Button
        Me.txt_kind = New System.Windows.Forms.TextBox
        Me.lbl_kind = New System.Windows.Forms.Label
        Me.txt_memo = New System.Windows.Forms.TextBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.SuspendLayout()
        '
        'btn_Regist
        '
        Me.btn_Regist.BackColor = System.Drawing.Color.Gainsboro
        Me.btn_Regist.Location = New System.Drawing.Point(92, 126)
        Me.btn_Regist.Name = "btn_Regist"
        Me.btn_Regist.Size = New System.Drawing.Size(132, 42)
        Me.btn_Regist.TabIndex = 3
        Me.btn_Regist.Text = "登録"
        Me.btn_Regist.UseVisualStyleBackColor = False
        '
        'btn_Cancel
        '
        Me.btn_Cancel.BackColor = System.Drawing.Color.Gainsboro
        Me.btn_Cancel.Location = New System.Drawing.Point(272, 126)
        Me.btn_Cancel.Name = "btn_Cancel"
        Me.btn_Cancel.Size = New System.Drawing.Size(132, 42)
        Me.btn_Cancel.TabIndex = 4
        Me.btn_Cancel.Text = "キャンセル"
        Me.btn_Cancel.UseVisualStyleBackColor = False
        '
        'txt_kind
        '
        Me.txt_kind.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt_kind.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txt_kind.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.txt_kind.Location = New System.Drawing.Point(132, 26)
        Me.txt_kind.MaxLength = 25
        Me.txt_kind.Name = "txt_kind"
        Me.txt_kind.Size = New System.Drawing.Size(348, 23)
        Me.txt_kind.TabIndex = 1
        '
        'lbl_kind
        '
        Me.lbl_kind.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_kind.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lbl_kind.ForeColor = System.Drawing.Color.Blue
        Me.lbl_kind.Location = New System.Drawing.Point(30, 26)
        Me.lbl_kind.Name = "lbl_kind"
        Me.lbl_kind.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.lbl_kind.Size = New System.Drawing.Size(102, 23)
        Me.lbl_kind.TabIndex = 49
        Me.lbl_kind.Text = "種類"
        Me.lbl_kind.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txt_memo
        '
        Me.txt_memo.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt_memo.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txt_memo.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.txt_memo.Location = New System.Drawing.Point(132, 49)
        Me.txt_memo.MaxLength = 200
        Me.txt_memo.Multiline = True
        Me.txt_memo.Name = "txt_memo"
        Me.txt_memo.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txt_memo.Size = New System.Drawing.Size(348, 61)
        Me.txt_memo.TabIndex = 2
        '
        'Label1
        '
        Me.Label1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label1.Location = New System.Drawing.Point(30, 49)
        Me.Label1.Name = "Label1"
        Me.Label1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label1.Size = New System.Drawing.Size(102, 61)
        Me.Label1.TabIndex = 51
        Me.Label1.Text = "メモ" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "(200文字)"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'frm_customer_pet
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 12)
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(200, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(498, 183)
        Me.Controls.Add(Me.txt_memo)
        Me.Controls.Add(Me.txt_kind)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.lbl_kind)
        Me.Controls.Add(Me.btn_Cancel)
        Me.Controls.Add(Me.btn_Regist)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frm_customer_pet"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "ペット情報登録"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
