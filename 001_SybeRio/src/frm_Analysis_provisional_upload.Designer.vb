<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frm_Analysis_provisional_upload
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
        Me.Label2 = New System.Windows.Forms.Label
        Me.txt_file = New System.Windows.Forms.TextBox
        Me.btn_file = New System.Windows.Forms.Button
        Me.Label3 = New System.Windows.Forms.Label
        Me.txt_result = New System.Windows.Forms.TextBox
        Me.btn_upload = New System.Windows.Forms.Button
        Me.btn_cancel = New System.Windows.Forms.Button
        Me.ofd_csv = New System.Windows.Forms.OpenFileDialog
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(12, 14)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(560, 12)
        Me.Label1.TabIndex = 1
        Me.Label1.Text = "取り込むCSVファイル（Shift_JIS、一覧画面のテンプレート形式）を選択してください。"
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(12, 40)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(54, 12)
        Me.Label2.TabIndex = 2
        Me.Label2.Text = "ファイル"
        '
        'txt_file
        '
        Me.txt_file.Location = New System.Drawing.Point(72, 36)
        Me.txt_file.Name = "txt_file"
        Me.txt_file.ReadOnly = True
        Me.txt_file.Size = New System.Drawing.Size(380, 19)
        Me.txt_file.TabIndex = 3
        '
        'btn_file
        '
        Me.btn_file.BackColor = System.Drawing.Color.Gainsboro
        Me.btn_file.Location = New System.Drawing.Point(458, 36)
        Me.btn_file.Name = "btn_file"
        Me.btn_file.Size = New System.Drawing.Size(80, 22)
        Me.btn_file.TabIndex = 4
        Me.btn_file.Text = "参照"
        Me.btn_file.UseVisualStyleBackColor = False
        '
        'Label3
        '
        Me.Label3.Location = New System.Drawing.Point(12, 70)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(54, 12)
        Me.Label3.TabIndex = 5
        Me.Label3.Text = "結果"
        '
        'txt_result
        '
        Me.txt_result.Location = New System.Drawing.Point(72, 66)
        Me.txt_result.Multiline = True
        Me.txt_result.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txt_result.Name = "txt_result"
        Me.txt_result.ReadOnly = True
        Me.txt_result.Size = New System.Drawing.Size(520, 180)
        Me.txt_result.TabIndex = 6
        '
        'btn_upload
        '
        Me.btn_upload.BackColor = System.Drawing.Color.Gainsboro
        Me.btn_upload.Location = New System.Drawing.Point(358, 290)
        Me.btn_upload.Name = "btn_upload"
        Me.btn_upload.Size = New System.Drawing.Size(110, 28)
        Me.btn_upload.TabIndex = 7
        Me.btn_upload.Text = "取込む"
        Me.btn_upload.UseVisualStyleBackColor = False
        '
        'btn_cancel
        '
        Me.btn_cancel.BackColor = System.Drawing.Color.Gainsboro
        Me.btn_cancel.Location = New System.Drawing.Point(478, 290)
        Me.btn_cancel.Name = "btn_cancel"
        Me.btn_cancel.Size = New System.Drawing.Size(110, 28)
        Me.btn_cancel.TabIndex = 8
        Me.btn_cancel.Text = "閉じる"
        Me.btn_cancel.UseVisualStyleBackColor = False
        '
        'ofd_csv
        '
        Me.ofd_csv.Filter = "CSVファイル(*.csv)|*.csv"
        '
        'frm_Analysis_provisional_upload
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(600, 330)
        Me.Controls.Add(Me.btn_cancel)
        Me.Controls.Add(Me.btn_upload)
        Me.Controls.Add(Me.txt_result)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.btn_file)
        Me.Controls.Add(Me.txt_file)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frm_Analysis_provisional_upload"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "分析対象データ取込"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents txt_file As System.Windows.Forms.TextBox
    Friend WithEvents btn_file As System.Windows.Forms.Button
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents txt_result As System.Windows.Forms.TextBox
    Friend WithEvents btn_upload As System.Windows.Forms.Button
    Friend WithEvents btn_cancel As System.Windows.Forms.Button
    Friend WithEvents ofd_csv As System.Windows.Forms.OpenFileDialog
End Class
