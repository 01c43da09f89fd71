<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frm_Top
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

    Friend WithEvents btn_customer_manager As System.Windows.Forms.Button
    Friend WithEvents btn_business_manager As System.Windows.Forms.Button
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents btnExit As System.Windows.Forms.Button
    Friend WithEvents lbl_attention As System.Windows.Forms.Label
    Friend WithEvents btn_system_manager As System.Windows.Forms.Button

    'メモ: 以下のプロシージャは Windows フォーム デザイナで必要です。
    'Windows フォーム デザイナを使用して変更できます。  
    'コード エディタを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.btnExit = New System.Windows.Forms.Button()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.btn_business_manager = New System.Windows.Forms.Button()
        Me.btn_system_manager = New System.Windows.Forms.Button()
        Me.btn_customer_manager = New System.Windows.Forms.Button()
        Me.lbl_attention = New System.Windows.Forms.Label()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'btnExit
        '
        Me.btnExit.BackColor = System.Drawing.SystemColors.ButtonFace
        Me.btnExit.Image = My.Resources._end
        Me.btnExit.Location = New System.Drawing.Point(684, 526)
        Me.btnExit.Name = "btnExit"
        Me.btnExit.Size = New System.Drawing.Size(130, 38)
        Me.btnExit.TabIndex = 3
        Me.btnExit.UseVisualStyleBackColor = False
        '
        'PictureBox1
        '
        Me.PictureBox1.Image = My.Resources.db_top_rogo
        Me.PictureBox1.Location = New System.Drawing.Point(337, 106)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(329, 183)
        Me.PictureBox1.TabIndex = 3
        Me.PictureBox1.TabStop = False
        '
        'btn_business_manager
        '
        Me.btn_business_manager.BackgroundImage = My.Resources.db_b
        Me.btn_business_manager.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btn_business_manager.Location = New System.Drawing.Point(383, 366)
        Me.btn_business_manager.Name = "btn_business_manager"
        Me.btn_business_manager.Size = New System.Drawing.Size(202, 125)
        Me.btn_business_manager.TabIndex = 1
        '
        'btn_system_manager
        '
        Me.btn_system_manager.BackgroundImage = My.Resources.db_c
        Me.btn_system_manager.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btn_system_manager.Location = New System.Drawing.Point(631, 406)
        Me.btn_system_manager.Name = "btn_system_manager"
        Me.btn_system_manager.Size = New System.Drawing.Size(183, 85)
        Me.btn_system_manager.TabIndex = 2
        '
        'btn_customer_manager
        '
        Me.btn_customer_manager.BackgroundImage = My.Resources.db_a
        Me.btn_customer_manager.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btn_customer_manager.Location = New System.Drawing.Point(138, 366)
        Me.btn_customer_manager.Name = "btn_customer_manager"
        Me.btn_customer_manager.Size = New System.Drawing.Size(203, 125)
        Me.btn_customer_manager.TabIndex = 0
        '
        'lbl_attention
        '
        Me.lbl_attention.BackColor = System.Drawing.Color.Transparent
        Me.lbl_attention.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lbl_attention.ForeColor = System.Drawing.Color.Red
        Me.lbl_attention.Location = New System.Drawing.Point(162, 314)
        Me.lbl_attention.Name = "lbl_attention"
        Me.lbl_attention.Size = New System.Drawing.Size(650, 24)
        Me.lbl_attention.TabIndex = 22
        Me.lbl_attention.Text = """kokyaku""ユーザーでログインした場合は【システム管理】のみ利用いただけます。"
        Me.lbl_attention.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lbl_attention.Visible = False
        '
        'frm_Top
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 12)
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(150, Byte), Integer), CType(CType(200, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(878, 576)
        Me.ControlBox = False
        Me.Controls.Add(Me.lbl_attention)
        Me.Controls.Add(Me.btnExit)
        Me.Controls.Add(Me.PictureBox1)
        Me.Controls.Add(Me.btn_business_manager)
        Me.Controls.Add(Me.btn_system_manager)
        Me.Controls.Add(Me.btn_customer_manager)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frm_Top"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

End Class
