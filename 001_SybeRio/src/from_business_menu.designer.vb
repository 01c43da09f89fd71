<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class from_business_menu
    Inherits System.Windows.Forms.Form

    'フォームがコンポーネントの一覧をクリーンアップするために dispose をオーバーライドします。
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
        Me.PictureBox1 = New System.Windows.Forms.PictureBox
        Me.pic_rogo = New System.Windows.Forms.PictureBox
        Me.btn_to_system_menu = New System.Windows.Forms.Button
        Me.btn_analysis = New System.Windows.Forms.Button
        Me.btn_inquiry = New System.Windows.Forms.Button
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pic_rogo, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'PictureBox1
        '
        Me.PictureBox1.BackgroundImage = My.Resources.Resources.title_b
        Me.PictureBox1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.PictureBox1.Location = New System.Drawing.Point(98, 68)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(808, 62)
        Me.PictureBox1.TabIndex = 21
        Me.PictureBox1.TabStop = False
        '
        'pic_rogo
        '
        Me.pic_rogo.BackgroundImage = My.Resources.Resources.head_rogo_b
        Me.pic_rogo.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.pic_rogo.Location = New System.Drawing.Point(730, 0)
        Me.pic_rogo.Name = "pic_rogo"
        Me.pic_rogo.Size = New System.Drawing.Size(241, 44)
        Me.pic_rogo.TabIndex = 20
        Me.pic_rogo.TabStop = False
        '
        'btn_to_system_menu
        '
        Me.btn_to_system_menu.BackgroundImage = My.Resources.Resources.to_top
        Me.btn_to_system_menu.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.btn_to_system_menu.Location = New System.Drawing.Point(12, 8)
        Me.btn_to_system_menu.Name = "btn_to_system_menu"
        Me.btn_to_system_menu.Size = New System.Drawing.Size(160, 36)
        Me.btn_to_system_menu.TabIndex = 2
        '
        'btn_analysis
        '
        Me.btn_analysis.BackgroundImage = My.Resources.Resources.b_02
        Me.btn_analysis.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.btn_analysis.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btn_analysis.Location = New System.Drawing.Point(556, 319)
        Me.btn_analysis.Name = "btn_analysis"
        Me.btn_analysis.Size = New System.Drawing.Size(206, 133)
        Me.btn_analysis.TabIndex = 1
        Me.btn_analysis.UseVisualStyleBackColor = True
        '
        'btn_inquiry
        '
        Me.btn_inquiry.BackgroundImage = My.Resources.Resources.b_01
        Me.btn_inquiry.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.btn_inquiry.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btn_inquiry.Location = New System.Drawing.Point(251, 319)
        Me.btn_inquiry.Name = "btn_inquiry"
        Me.btn_inquiry.Size = New System.Drawing.Size(206, 133)
        Me.btn_inquiry.TabIndex = 0
        Me.btn_inquiry.UseVisualStyleBackColor = True
        '
        'from_business_menu
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(984, 691)
        Me.ControlBox = False
        Me.Controls.Add(Me.PictureBox1)
        Me.Controls.Add(Me.pic_rogo)
        Me.Controls.Add(Me.btn_to_system_menu)
        Me.Controls.Add(Me.btn_analysis)
        Me.Controls.Add(Me.btn_inquiry)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "from_business_menu"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pic_rogo, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents btn_inquiry As System.Windows.Forms.Button
    Friend WithEvents btn_analysis As System.Windows.Forms.Button
    Friend WithEvents btn_to_system_menu As System.Windows.Forms.Button
    Friend WithEvents pic_rogo As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
End Class
