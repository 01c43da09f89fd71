<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frm_customer_print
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

    'Windows フォーム デザイナで必要です。
    Private components As System.ComponentModel.IContainer

    Friend WithEvents btn_print As System.Windows.Forms.Button
    Friend WithEvents btn_Cancel As System.Windows.Forms.Button
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox2 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox3 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox4 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox5 As System.Windows.Forms.PictureBox
    Friend WithEvents rb_12a As System.Windows.Forms.RadioButton
    Friend WithEvents rb_12b As System.Windows.Forms.RadioButton
    Friend WithEvents rb_14 As System.Windows.Forms.RadioButton
    Friend WithEvents rb_18 As System.Windows.Forms.RadioButton
    Friend WithEvents rb_letter As System.Windows.Forms.RadioButton
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents SaveFDlg As System.Windows.Forms.SaveFileDialog
    Friend WithEvents PdfExport1 As DataDynamics.ActiveReports.Export.Pdf.PdfExport
    Friend WithEvents txtSkip As LimitTextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    'メモ: 以下のプロシージャは Windows フォーム デザイナで必要です。
    'Windows フォーム デザイナを使用して変更できます。  
    'コード エディタを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.btn_print = New System.Windows.Forms.Button
        Me.btn_Cancel = New System.Windows.Forms.Button
        Me.Label1 = New System.Windows.Forms.Label
        Me.rb_12a = New System.Windows.Forms.RadioButton
        Me.rb_12b = New System.Windows.Forms.RadioButton
        Me.rb_14 = New System.Windows.Forms.RadioButton
        Me.rb_18 = New System.Windows.Forms.RadioButton
        Me.rb_letter = New System.Windows.Forms.RadioButton
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.SaveFDlg = New System.Windows.Forms.SaveFileDialog
        Me.PdfExport1 = New DataDynamics.ActiveReports.Export.Pdf.PdfExport
        Me.txtSkip = New SybeRio.LimitTextBox
        Me.PictureBox5 = New System.Windows.Forms.PictureBox
        Me.PictureBox4 = New System.Windows.Forms.PictureBox
        Me.PictureBox3 = New System.Windows.Forms.PictureBox
        Me.PictureBox2 = New System.Windows.Forms.PictureBox
        Me.PictureBox1 = New System.Windows.Forms.PictureBox
        CType(Me.PictureBox5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'btn_print
        '
        Me.btn_print.BackColor = System.Drawing.Color.Gainsboro
        Me.btn_print.Location = New System.Drawing.Point(260, 392)
        Me.btn_print.Name = "btn_print"
        Me.btn_print.Size = New System.Drawing.Size(132, 27)
        Me.btn_print.TabIndex = 8
        Me.btn_print.Text = "出力する"
        Me.btn_print.UseVisualStyleBackColor = False
        '
        'btn_Cancel
        '
        Me.btn_Cancel.BackColor = System.Drawing.Color.Gainsboro
        Me.btn_Cancel.Location = New System.Drawing.Point(423, 392)
        Me.btn_Cancel.Name = "btn_Cancel"
        Me.btn_Cancel.Size = New System.Drawing.Size(132, 27)
        Me.btn_Cancel.TabIndex = 9
        Me.btn_Cancel.Text = "閉じる"
        Me.btn_Cancel.UseVisualStyleBackColor = False
        '
        'Label1
        '
        Me.Label1.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label1.Location = New System.Drawing.Point(12, 9)
        Me.Label1.Name = "Label1"
        Me.Label1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label1.Size = New System.Drawing.Size(283, 23)
        Me.Label1.TabIndex = 179
        Me.Label1.Text = "出力する画面タイプを選択してください。"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'rb_12a
        '
        Me.rb_12a.AutoSize = True
        Me.rb_12a.Checked = True
        Me.rb_12a.Location = New System.Drawing.Point(51, 264)
        Me.rb_12a.Name = "rb_12a"
        Me.rb_12a.Size = New System.Drawing.Size(65, 16)
        Me.rb_12a.TabIndex = 185
        Me.rb_12a.TabStop = True
        Me.rb_12a.Text = "A4 12面"
        Me.rb_12a.UseVisualStyleBackColor = True
        '
        'rb_12b
        '
        Me.rb_12b.AutoSize = True
        Me.rb_12b.Location = New System.Drawing.Point(208, 264)
        Me.rb_12b.Name = "rb_12b"
        Me.rb_12b.Size = New System.Drawing.Size(65, 16)
        Me.rb_12b.TabIndex = 186
        Me.rb_12b.TabStop = True
        Me.rb_12b.Text = "A4 12面"
        Me.rb_12b.UseVisualStyleBackColor = True
        '
        'rb_14
        '
        Me.rb_14.AutoSize = True
        Me.rb_14.Location = New System.Drawing.Point(369, 264)
        Me.rb_14.Name = "rb_14"
        Me.rb_14.Size = New System.Drawing.Size(65, 16)
        Me.rb_14.TabIndex = 187
        Me.rb_14.TabStop = True
        Me.rb_14.Text = "A4 14面"
        Me.rb_14.UseVisualStyleBackColor = True
        '
        'rb_18
        '
        Me.rb_18.AutoSize = True
        Me.rb_18.Location = New System.Drawing.Point(528, 264)
        Me.rb_18.Name = "rb_18"
        Me.rb_18.Size = New System.Drawing.Size(65, 16)
        Me.rb_18.TabIndex = 188
        Me.rb_18.TabStop = True
        Me.rb_18.Text = "A4 18面"
        Me.rb_18.UseVisualStyleBackColor = True
        '
        'rb_letter
        '
        Me.rb_letter.AutoSize = True
        Me.rb_letter.Location = New System.Drawing.Point(704, 264)
        Me.rb_letter.Name = "rb_letter"
        Me.rb_letter.Size = New System.Drawing.Size(52, 16)
        Me.rb_letter.TabIndex = 189
        Me.rb_letter.TabStop = True
        Me.rb_letter.Text = "はがき"
        Me.rb_letter.UseVisualStyleBackColor = True
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("MS UI Gothic", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label2.Location = New System.Drawing.Point(27, 287)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(129, 11)
        Me.Label2.TabIndex = 190
        Me.Label2.Text = "※旧システムと同じタイプです"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label3.Location = New System.Drawing.Point(27, 344)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(134, 12)
        Me.Label3.TabIndex = 191
        Me.Label3.Text = "ラベル出力：スキップ枚数"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label4.Location = New System.Drawing.Point(202, 344)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(18, 12)
        Me.Label4.TabIndex = 193
        Me.Label4.Text = "枚"
        '
        'SaveFDlg
        '
        Me.SaveFDlg.Filter = "PDFファイル(*.pdf)|*.pdf"
        '
        'txtSkip
        '
        Me.txtSkip.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtSkip.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtSkip.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txtSkip.LmitType = SybeRio.LimitTextBox.num_LmitType.NUMERIC
        Me.txtSkip.Location = New System.Drawing.Point(167, 338)
        Me.txtSkip.MaxLength = 2
        Me.txtSkip.Name = "txtSkip"
        Me.txtSkip.Size = New System.Drawing.Size(33, 23)
        Me.txtSkip.TabIndex = 194
        Me.txtSkip.Text = "0"
        Me.txtSkip.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'PictureBox5
        '
        Me.PictureBox5.BackgroundImage = Global.SybeRio.My.Resources.Resources.print_postcard
        Me.PictureBox5.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.PictureBox5.Location = New System.Drawing.Point(671, 79)
        Me.PictureBox5.Name = "PictureBox5"
        Me.PictureBox5.Size = New System.Drawing.Size(119, 155)
        Me.PictureBox5.TabIndex = 184
        Me.PictureBox5.TabStop = False
        '
        'PictureBox4
        '
        Me.PictureBox4.BackgroundImage = Global.SybeRio.My.Resources.Resources.print_18
        Me.PictureBox4.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.PictureBox4.Location = New System.Drawing.Point(507, 80)
        Me.PictureBox4.Name = "PictureBox4"
        Me.PictureBox4.Size = New System.Drawing.Size(119, 154)
        Me.PictureBox4.TabIndex = 183
        Me.PictureBox4.TabStop = False
        '
        'PictureBox3
        '
        Me.PictureBox3.BackgroundImage = Global.SybeRio.My.Resources.Resources.print_14
        Me.PictureBox3.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.PictureBox3.Location = New System.Drawing.Point(349, 81)
        Me.PictureBox3.Name = "PictureBox3"
        Me.PictureBox3.Size = New System.Drawing.Size(120, 153)
        Me.PictureBox3.TabIndex = 182
        Me.PictureBox3.TabStop = False
        '
        'PictureBox2
        '
        Me.PictureBox2.BackgroundImage = Global.SybeRio.My.Resources.Resources.print_12b
        Me.PictureBox2.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.PictureBox2.Location = New System.Drawing.Point(189, 81)
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.Size = New System.Drawing.Size(120, 153)
        Me.PictureBox2.TabIndex = 181
        Me.PictureBox2.TabStop = False
        '
        'PictureBox1
        '
        Me.PictureBox1.BackgroundImage = Global.SybeRio.My.Resources.Resources.print_12a
        Me.PictureBox1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.PictureBox1.Location = New System.Drawing.Point(30, 81)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(119, 153)
        Me.PictureBox1.TabIndex = 180
        Me.PictureBox1.TabStop = False
        '
        'frm_customer_print
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 12)
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(200, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(816, 431)
        Me.Controls.Add(Me.txtSkip)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.rb_letter)
        Me.Controls.Add(Me.rb_18)
        Me.Controls.Add(Me.rb_14)
        Me.Controls.Add(Me.rb_12b)
        Me.Controls.Add(Me.rb_12a)
        Me.Controls.Add(Me.PictureBox5)
        Me.Controls.Add(Me.PictureBox4)
        Me.Controls.Add(Me.PictureBox3)
        Me.Controls.Add(Me.PictureBox2)
        Me.Controls.Add(Me.PictureBox1)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.btn_print)
        Me.Controls.Add(Me.btn_Cancel)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frm_customer_print"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "はがき・ラベル出力設定"
        CType(Me.PictureBox5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
