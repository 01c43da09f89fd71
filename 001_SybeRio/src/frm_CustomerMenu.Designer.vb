Partial Class frm_CustomerMenu
    Inherits System.Windows.Forms.Form

    'フォームがコンポーネントの一覧をクリーンアップするために dispose をオーバーライドします。
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Windows フォーム デザイナで必要です。
    Private components As System.ComponentModel.IContainer

    Friend WithEvents btn_top_to As System.Windows.Forms.Button
    Friend WithEvents btn_customer_regist As System.Windows.Forms.Button
    Friend WithEvents pic_rogo As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents btn_customer_search As System.Windows.Forms.Button

    'メモ: 以下のプロシージャは Windows フォーム デザイナで必要です。
    'Windows フォーム デザイナを使用して変更できます。  
    'コード エディタを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox
        Me.pic_rogo = New System.Windows.Forms.PictureBox
        Me.btn_top_to = New System.Windows.Forms.Button
        Me.btn_customer_search = New System.Windows.Forms.Button
        Me.btn_customer_regist = New System.Windows.Forms.Button
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pic_rogo, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'PictureBox1
        '
        Me.PictureBox1.BackgroundImage = My.Resources.Resources.title_a
        Me.PictureBox1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.PictureBox1.Location = New System.Drawing.Point(98, 68)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(816, 67)
        Me.PictureBox1.TabIndex = 7
        Me.PictureBox1.TabStop = False
        '
        'pic_rogo
        '
        Me.pic_rogo.BackgroundImage = My.Resources.Resources.head_rogo_a
        Me.pic_rogo.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.pic_rogo.Location = New System.Drawing.Point(730, 0)
        Me.pic_rogo.Name = "pic_rogo"
        Me.pic_rogo.Size = New System.Drawing.Size(241, 44)
        Me.pic_rogo.TabIndex = 6
        Me.pic_rogo.TabStop = False
        '
        'btn_top_to
        '
        Me.btn_top_to.BackgroundImage = My.Resources.Resources.to_top
        Me.btn_top_to.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.btn_top_to.Location = New System.Drawing.Point(16, 8)
        Me.btn_top_to.Name = "btn_top_to"
        Me.btn_top_to.Size = New System.Drawing.Size(160, 36)
        Me.btn_top_to.TabIndex = 5
        '
        'btn_customer_search
        '
        Me.btn_customer_search.BackgroundImage = My.Resources.Resources.a_02
        Me.btn_customer_search.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.btn_customer_search.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btn_customer_search.Location = New System.Drawing.Point(556, 319)
        Me.btn_customer_search.Name = "btn_customer_search"
        Me.btn_customer_search.Size = New System.Drawing.Size(206, 133)
        Me.btn_customer_search.TabIndex = 1
        '
        'btn_customer_regist
        '
        Me.btn_customer_regist.BackgroundImage = My.Resources.Resources.a_01
        Me.btn_customer_regist.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.btn_customer_regist.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btn_customer_regist.Location = New System.Drawing.Point(251, 319)
        Me.btn_customer_regist.Name = "btn_customer_regist"
        Me.btn_customer_regist.Size = New System.Drawing.Size(206, 133)
        Me.btn_customer_regist.TabIndex = 0
        '
        'frm_CustomerMenu
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 12)
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(200, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(976, 727)
        Me.ControlBox = False
        Me.Controls.Add(Me.PictureBox1)
        Me.Controls.Add(Me.pic_rogo)
        Me.Controls.Add(Me.btn_top_to)
        Me.Controls.Add(Me.btn_customer_search)
        Me.Controls.Add(Me.btn_customer_regist)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frm_CustomerMenu"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pic_rogo, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

End Class
