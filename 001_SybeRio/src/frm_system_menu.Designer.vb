Partial Public Class frm_system_menu
    Inherits System.Windows.Forms.Form

    'フォームは、コンポーネント一覧をクリーンアップするために dispose をオーバーライドします。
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

    'メモ: 以下のプロシージャは Windows フォーム デザイナで必要です。
    'Windows フォーム デザイナを使用して変更できます。  
    'コード エディタを使って変更しないでください。
    Friend WithEvents btn_to_system_menu As System.Windows.Forms.Button
    Friend WithEvents btn_subcontractor As System.Windows.Forms.Button
    Friend WithEvents btn_user As System.Windows.Forms.Button
    Friend WithEvents btn_zip As System.Windows.Forms.Button
    Friend WithEvents btn_product As System.Windows.Forms.Button
    Friend WithEvents btn_restore As System.Windows.Forms.Button
    Friend WithEvents btn_backup As System.Windows.Forms.Button
    Friend WithEvents btn_own As System.Windows.Forms.Button
    Friend WithEvents btn_group As System.Windows.Forms.Button
    Friend WithEvents btn_rank As System.Windows.Forms.Button
    Friend WithEvents btn_name As System.Windows.Forms.Button
    Friend WithEvents pic_rogo As System.Windows.Forms.PictureBox
    Friend WithEvents btn_target As System.Windows.Forms.Button
    Friend WithEvents btn_journal As System.Windows.Forms.Button
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents btn_person As System.Windows.Forms.Button
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox
        Me.btn_journal = New System.Windows.Forms.Button
        Me.btn_target = New System.Windows.Forms.Button
        Me.pic_rogo = New System.Windows.Forms.PictureBox
        Me.btn_name = New System.Windows.Forms.Button
        Me.btn_rank = New System.Windows.Forms.Button
        Me.btn_group = New System.Windows.Forms.Button
        Me.btn_backup = New System.Windows.Forms.Button
        Me.btn_restore = New System.Windows.Forms.Button
        Me.btn_product = New System.Windows.Forms.Button
        Me.btn_zip = New System.Windows.Forms.Button
        Me.btn_user = New System.Windows.Forms.Button
        Me.btn_subcontractor = New System.Windows.Forms.Button
        Me.btn_person = New System.Windows.Forms.Button
        Me.btn_own = New System.Windows.Forms.Button
        Me.btn_to_system_menu = New System.Windows.Forms.Button
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pic_rogo, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'PictureBox1
        '
        Me.PictureBox1.BackgroundImage = My.Resources.Resources.title_c
        Me.PictureBox1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.PictureBox1.Location = New System.Drawing.Point(86, 60)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(805, 65)
        Me.PictureBox1.TabIndex = 21
        Me.PictureBox1.TabStop = False
        '
        'btn_journal
        '
        Me.btn_journal.BackColor = System.Drawing.Color.Gainsboro
        Me.btn_journal.BackgroundImage = My.Resources.Resources.c_13
        Me.btn_journal.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.btn_journal.Location = New System.Drawing.Point(632, 508)
        Me.btn_journal.Name = "btn_journal"
        Me.btn_journal.Size = New System.Drawing.Size(205, 94)
        Me.btn_journal.TabIndex = 6
        Me.btn_journal.UseVisualStyleBackColor = False
        '
        'btn_target
        '
        Me.btn_target.BackgroundImage = My.Resources.Resources.c_12
        Me.btn_target.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.btn_target.Location = New System.Drawing.Point(115, 508)
        Me.btn_target.Name = "btn_target"
        Me.btn_target.Size = New System.Drawing.Size(205, 94)
        Me.btn_target.TabIndex = 10
        Me.btn_target.UseVisualStyleBackColor = True
        '
        'pic_rogo
        '
        Me.pic_rogo.BackgroundImage = My.Resources.Resources.head_rogo_c
        Me.pic_rogo.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.pic_rogo.Location = New System.Drawing.Point(730, 0)
        Me.pic_rogo.Name = "pic_rogo"
        Me.pic_rogo.Size = New System.Drawing.Size(241, 44)
        Me.pic_rogo.TabIndex = 20
        Me.pic_rogo.TabStop = False
        '
        'btn_name
        '
        Me.btn_name.BackgroundImage = My.Resources.Resources.c_10
        Me.btn_name.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.btn_name.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btn_name.Location = New System.Drawing.Point(115, 134)
        Me.btn_name.Name = "btn_name"
        Me.btn_name.Size = New System.Drawing.Size(206, 94)
        Me.btn_name.TabIndex = 1
        '
        'btn_rank
        '
        Me.btn_rank.BackgroundImage = My.Resources.Resources.c_05
        Me.btn_rank.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.btn_rank.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btn_rank.Location = New System.Drawing.Point(116, 379)
        Me.btn_rank.Name = "btn_rank"
        Me.btn_rank.Size = New System.Drawing.Size(205, 94)
        Me.btn_rank.TabIndex = 4
        '
        'btn_group
        '
        Me.btn_group.BackgroundImage = My.Resources.Resources.c_02
        Me.btn_group.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.btn_group.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btn_group.Location = New System.Drawing.Point(116, 254)
        Me.btn_group.Name = "btn_group"
        Me.btn_group.Size = New System.Drawing.Size(205, 94)
        Me.btn_group.TabIndex = 8
        '
        'btn_backup
        '
        Me.btn_backup.BackgroundImage = My.Resources.Resources.c_08
        Me.btn_backup.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.btn_backup.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btn_backup.Location = New System.Drawing.Point(378, 508)
        Me.btn_backup.Name = "btn_backup"
        Me.btn_backup.Size = New System.Drawing.Size(205, 69)
        Me.btn_backup.TabIndex = 12
        Me.btn_backup.Visible = False
        '
        'btn_restore
        '
        Me.btn_restore.BackgroundImage = My.Resources.Resources.c_09
        Me.btn_restore.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.btn_restore.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btn_restore.Location = New System.Drawing.Point(378, 583)
        Me.btn_restore.Name = "btn_restore"
        Me.btn_restore.Size = New System.Drawing.Size(205, 65)
        Me.btn_restore.TabIndex = 13
        Me.btn_restore.Visible = False
        '
        'btn_product
        '
        Me.btn_product.BackgroundImage = My.Resources.Resources.c_07
        Me.btn_product.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.btn_product.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btn_product.Location = New System.Drawing.Point(632, 379)
        Me.btn_product.Name = "btn_product"
        Me.btn_product.Size = New System.Drawing.Size(205, 94)
        Me.btn_product.TabIndex = 11
        '
        'btn_zip
        '
        Me.btn_zip.BackgroundImage = My.Resources.Resources.c_06
        Me.btn_zip.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.btn_zip.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btn_zip.Location = New System.Drawing.Point(378, 379)
        Me.btn_zip.Name = "btn_zip"
        Me.btn_zip.Size = New System.Drawing.Size(205, 94)
        Me.btn_zip.TabIndex = 5
        '
        'btn_user
        '
        Me.btn_user.BackgroundImage = My.Resources.Resources.c_11
        Me.btn_user.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.btn_user.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btn_user.Location = New System.Drawing.Point(378, 134)
        Me.btn_user.Name = "btn_user"
        Me.btn_user.Size = New System.Drawing.Size(205, 94)
        Me.btn_user.TabIndex = 7
        '
        'btn_subcontractor
        '
        Me.btn_subcontractor.BackgroundImage = My.Resources.Resources.c_03
        Me.btn_subcontractor.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.btn_subcontractor.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btn_subcontractor.Location = New System.Drawing.Point(378, 254)
        Me.btn_subcontractor.Name = "btn_subcontractor"
        Me.btn_subcontractor.Size = New System.Drawing.Size(205, 94)
        Me.btn_subcontractor.TabIndex = 3
        '
        'btn_person
        '
        Me.btn_person.BackgroundImage = My.Resources.Resources.c_04
        Me.btn_person.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.btn_person.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btn_person.Location = New System.Drawing.Point(632, 254)
        Me.btn_person.Name = "btn_person"
        Me.btn_person.Size = New System.Drawing.Size(205, 94)
        Me.btn_person.TabIndex = 9
        '
        'btn_own
        '
        Me.btn_own.BackgroundImage = My.Resources.Resources.c_011
        Me.btn_own.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.btn_own.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btn_own.Location = New System.Drawing.Point(632, 134)
        Me.btn_own.Name = "btn_own"
        Me.btn_own.Size = New System.Drawing.Size(205, 94)
        Me.btn_own.TabIndex = 2
        '
        'btn_to_system_menu
        '
        Me.btn_to_system_menu.BackgroundImage = My.Resources.Resources.to_top
        Me.btn_to_system_menu.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.btn_to_system_menu.Location = New System.Drawing.Point(16, 8)
        Me.btn_to_system_menu.Name = "btn_to_system_menu"
        Me.btn_to_system_menu.Size = New System.Drawing.Size(159, 35)
        Me.btn_to_system_menu.TabIndex = 0
        '
        'frm_system_menu
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 12)
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(220, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(230, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(974, 664)
        Me.ControlBox = False
        Me.Controls.Add(Me.PictureBox1)
        Me.Controls.Add(Me.btn_journal)
        Me.Controls.Add(Me.btn_target)
        Me.Controls.Add(Me.pic_rogo)
        Me.Controls.Add(Me.btn_name)
        Me.Controls.Add(Me.btn_rank)
        Me.Controls.Add(Me.btn_group)
        Me.Controls.Add(Me.btn_backup)
        Me.Controls.Add(Me.btn_restore)
        Me.Controls.Add(Me.btn_product)
        Me.Controls.Add(Me.btn_zip)
        Me.Controls.Add(Me.btn_user)
        Me.Controls.Add(Me.btn_subcontractor)
        Me.Controls.Add(Me.btn_person)
        Me.Controls.Add(Me.btn_own)
        Me.Controls.Add(Me.btn_to_system_menu)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frm_system_menu"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pic_rogo, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

End Class
