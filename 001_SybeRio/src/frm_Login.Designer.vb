<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frm_Login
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

    'メモ: 以下のプロシージャは Windows フォーム デザイナーで必要です。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.lbl_app_version = New System.Windows.Forms.Label()
        Me.lbl_mnu_version = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.llbl_mnu_url = New System.Windows.Forms.LinkLabel()
        Me.img_to_home_page = New System.Windows.Forms.PictureBox()
        Me.btn_version = New System.Windows.Forms.Button()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.Pic_header = New System.Windows.Forms.PictureBox()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.txt_server_name = New System.Windows.Forms.TextBox()
        Me.btn_login = New System.Windows.Forms.Button()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.lbl_login_id = New System.Windows.Forms.Label()
        Me.txt_password = New System.Windows.Forms.TextBox()
        Me.lbl_ErrMsg = New System.Windows.Forms.Label()
        Me.lbl_password = New System.Windows.Forms.Label()
        Me.txt_login_id = New System.Windows.Forms.TextBox()
        CType(Me.img_to_home_page, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Pic_header, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'Label2
        '
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label2.Location = New System.Drawing.Point(275, 462)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(166, 24)
        Me.Label2.TabIndex = 21
        Me.Label2.Text = "最新バージョン情報"
        '
        'lbl_app_version
        '
        Me.lbl_app_version.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lbl_app_version.Location = New System.Drawing.Point(292, 491)
        Me.lbl_app_version.Name = "lbl_app_version"
        Me.lbl_app_version.Size = New System.Drawing.Size(538, 38)
        Me.lbl_app_version.TabIndex = 22
        Me.lbl_app_version.Text = "lbl_app_version"
        '
        'lbl_mnu_version
        '
        Me.lbl_mnu_version.AutoSize = True
        Me.lbl_mnu_version.BackColor = System.Drawing.Color.Transparent
        Me.lbl_mnu_version.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lbl_mnu_version.Location = New System.Drawing.Point(275, 536)
        Me.lbl_mnu_version.Name = "lbl_mnu_version"
        Me.lbl_mnu_version.Size = New System.Drawing.Size(143, 16)
        Me.lbl_mnu_version.TabIndex = 23
        Me.lbl_mnu_version.Text = "lbl_mnu_version"
        '
        'Label3
        '
        Me.Label3.BackColor = System.Drawing.Color.Transparent
        Me.Label3.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label3.Location = New System.Drawing.Point(275, 563)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(355, 24)
        Me.Label3.TabIndex = 24
        Me.Label3.Text = "以下のURLからダウンロードしてください。"
        '
        'llbl_mnu_url
        '
        Me.llbl_mnu_url.AutoSize = True
        Me.llbl_mnu_url.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.llbl_mnu_url.Location = New System.Drawing.Point(276, 586)
        Me.llbl_mnu_url.Name = "llbl_mnu_url"
        Me.llbl_mnu_url.Size = New System.Drawing.Size(80, 16)
        Me.llbl_mnu_url.TabIndex = 99
        Me.llbl_mnu_url.TabStop = True
        Me.llbl_mnu_url.Text = "llbl_mnu_url"
        '
        'img_to_home_page
        '
        Me.img_to_home_page.Image = My.Resources.Resources.go
        Me.img_to_home_page.Location = New System.Drawing.Point(247, 15)
        Me.img_to_home_page.Name = "img_to_home_page"
        Me.img_to_home_page.Size = New System.Drawing.Size(100, 29)
        Me.img_to_home_page.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.img_to_home_page.TabIndex = 102
        Me.img_to_home_page.TabStop = False
        '
        'btn_version
        '
        Me.btn_version.BackColor = System.Drawing.SystemColors.Control
        Me.btn_version.BackgroundImage = My.Resources.Resources.to_ver
        Me.btn_version.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btn_version.Location = New System.Drawing.Point(547, 491)
        Me.btn_version.Name = "btn_version"
        Me.btn_version.Size = New System.Drawing.Size(156, 32)
        Me.btn_version.TabIndex = 5
        Me.btn_version.TabStop = False
        Me.btn_version.UseVisualStyleBackColor = False
        '
        'PictureBox1
        '
        Me.PictureBox1.Image = My.Resources.Resources.banner_02
        Me.PictureBox1.Location = New System.Drawing.Point(452, 455)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(100, 29)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox1.TabIndex = 100
        Me.PictureBox1.TabStop = False
        '
        'Pic_header
        '
        Me.Pic_header.BackgroundImage = My.Resources.Resources.login_head
        Me.Pic_header.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.Pic_header.Location = New System.Drawing.Point(0, 0)
        Me.Pic_header.Name = "Pic_header"
        Me.Pic_header.Size = New System.Drawing.Size(1280, 54)
        Me.Pic_header.TabIndex = 20
        Me.Pic_header.TabStop = False
        '
        'Panel1
        '
        Me.Panel1.BackgroundImage = My.Resources.Resources.login_area
        Me.Panel1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.Panel1.Controls.Add(Me.txt_server_name)
        Me.Panel1.Controls.Add(Me.btn_login)
        Me.Panel1.Controls.Add(Me.Label1)
        Me.Panel1.Controls.Add(Me.lbl_login_id)
        Me.Panel1.Controls.Add(Me.txt_password)
        Me.Panel1.Controls.Add(Me.lbl_ErrMsg)
        Me.Panel1.Controls.Add(Me.lbl_password)
        Me.Panel1.Controls.Add(Me.txt_login_id)
        Me.Panel1.Location = New System.Drawing.Point(313, 200)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(390, 238)
        Me.Panel1.TabIndex = 19
        '
        'txt_server_name
        '
        Me.txt_server_name.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txt_server_name.Location = New System.Drawing.Point(125, 80)
        Me.txt_server_name.Name = "txt_server_name"
        Me.txt_server_name.Size = New System.Drawing.Size(246, 23)
        Me.txt_server_name.TabIndex = 4
        '
        'btn_login
        '
        Me.btn_login.BackgroundImage = My.Resources.Resources.login_btn
        Me.btn_login.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btn_login.Location = New System.Drawing.Point(140, 191)
        Me.btn_login.Name = "btn_login"
        Me.btn_login.Size = New System.Drawing.Size(112, 32)
        Me.btn_login.TabIndex = 3
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label1.Location = New System.Drawing.Point(37, 80)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(80, 24)
        Me.Label1.TabIndex = 18
        Me.Label1.Text = "サーバ名"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lbl_login_id
        '
        Me.lbl_login_id.BackColor = System.Drawing.Color.Transparent
        Me.lbl_login_id.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lbl_login_id.Location = New System.Drawing.Point(37, 117)
        Me.lbl_login_id.Name = "lbl_login_id"
        Me.lbl_login_id.Size = New System.Drawing.Size(80, 23)
        Me.lbl_login_id.TabIndex = 8
        Me.lbl_login_id.Text = "ログインID"
        Me.lbl_login_id.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txt_password
        '
        Me.txt_password.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txt_password.Location = New System.Drawing.Point(125, 157)
        Me.txt_password.MaxLength = 20
        Me.txt_password.Name = "txt_password"
        Me.txt_password.Size = New System.Drawing.Size(148, 23)
        Me.txt_password.TabIndex = 2
        '
        'lbl_ErrMsg
        '
        Me.lbl_ErrMsg.BackColor = System.Drawing.Color.Transparent
        Me.lbl_ErrMsg.ForeColor = System.Drawing.Color.Red
        Me.lbl_ErrMsg.Location = New System.Drawing.Point(37, 50)
        Me.lbl_ErrMsg.Name = "lbl_ErrMsg"
        Me.lbl_ErrMsg.Size = New System.Drawing.Size(323, 24)
        Me.lbl_ErrMsg.TabIndex = 12
        '
        'lbl_password
        '
        Me.lbl_password.BackColor = System.Drawing.Color.Transparent
        Me.lbl_password.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lbl_password.Location = New System.Drawing.Point(37, 157)
        Me.lbl_password.Name = "lbl_password"
        Me.lbl_password.Size = New System.Drawing.Size(80, 23)
        Me.lbl_password.TabIndex = 9
        Me.lbl_password.Text = "パスワード"
        Me.lbl_password.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txt_login_id
        '
        Me.txt_login_id.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txt_login_id.Location = New System.Drawing.Point(125, 117)
        Me.txt_login_id.MaxLength = 20
        Me.txt_login_id.Name = "txt_login_id"
        Me.txt_login_id.Size = New System.Drawing.Size(148, 23)
        Me.txt_login_id.TabIndex = 1
        '
        'frm_Login
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 12)
        Me.BackColor = System.Drawing.Color.FromArgb(150, 200, 255)
        Me.ClientSize = New System.Drawing.Size(955, 750)
        Me.ControlBox = False
        Me.Controls.Add(Me.img_to_home_page)
        Me.Controls.Add(Me.btn_version)
        Me.Controls.Add(Me.PictureBox1)
        Me.Controls.Add(Me.llbl_mnu_url)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.lbl_mnu_version)
        Me.Controls.Add(Me.lbl_app_version)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Pic_header)
        Me.Controls.Add(Me.Panel1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frm_Login"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        CType(Me.img_to_home_page, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Pic_header, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents btn_login As System.Windows.Forms.Button
    Friend WithEvents lbl_password As System.Windows.Forms.Label
    Friend WithEvents lbl_login_id As System.Windows.Forms.Label
    Friend WithEvents txt_password As System.Windows.Forms.TextBox
    Friend WithEvents txt_login_id As System.Windows.Forms.TextBox
    Friend WithEvents lbl_ErrMsg As System.Windows.Forms.Label
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Pic_header As System.Windows.Forms.PictureBox
    Friend WithEvents txt_server_name As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents lbl_app_version As System.Windows.Forms.Label
    Friend WithEvents lbl_mnu_version As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents llbl_mnu_url As System.Windows.Forms.LinkLabel
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents btn_version As System.Windows.Forms.Button
    Friend WithEvents img_to_home_page As System.Windows.Forms.PictureBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
End Class
