<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frm_file_select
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

    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents pnl_file As System.Windows.Forms.Panel
    Friend WithEvents btn_close As System.Windows.Forms.Button
    Friend WithEvents OpenFDlg As System.Windows.Forms.OpenFileDialog
    Friend WithEvents btn_new As System.Windows.Forms.Button

    'メモ: 以下のプロシージャは Windows フォーム デザイナーで必要です。
    'Windows フォーム デザイナーを使用して変更できます。  
    'コード エディターを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.Label1 = New System.Windows.Forms.Label
        Me.btn_new = New System.Windows.Forms.Button
        Me.btn_close = New System.Windows.Forms.Button
        Me.pnl_file = New System.Windows.Forms.Panel
        Me.OpenFDlg = New System.Windows.Forms.OpenFileDialog
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(36, 24)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(156, 18)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "工事関連ファイル"
        '
        'btn_new
        '
        Me.btn_new.BackColor = System.Drawing.Color.Gainsboro
        Me.btn_new.Location = New System.Drawing.Point(30, 60)
        Me.btn_new.Name = "btn_new"
        Me.btn_new.Size = New System.Drawing.Size(108, 36)
        Me.btn_new.TabIndex = 1
        Me.btn_new.Text = "新規登録"
        Me.btn_new.UseVisualStyleBackColor = False
        '
        'btn_close
        '
        Me.btn_close.BackColor = System.Drawing.Color.Gainsboro
        Me.btn_close.Location = New System.Drawing.Point(222, 60)
        Me.btn_close.Name = "btn_close"
        Me.btn_close.Size = New System.Drawing.Size(144, 36)
        Me.btn_close.TabIndex = 2
        Me.btn_close.Text = "このウィンドウを閉じる"
        Me.btn_close.UseVisualStyleBackColor = False
        '
        'pnl_file
        '
        Me.pnl_file.AutoScroll = True
        Me.pnl_file.Location = New System.Drawing.Point(30, 120)
        Me.pnl_file.Name = "pnl_file"
        Me.pnl_file.Size = New System.Drawing.Size(360, 474)
        Me.pnl_file.TabIndex = 3
        '
        'OpenFDlg
        '
        Me.OpenFDlg.Filter = "すべてのファイル(*.*)|*.*"
        '
        'frm_file_select
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 12)
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(200, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(394, 615)
        Me.Controls.Add(Me.pnl_file)
        Me.Controls.Add(Me.btn_close)
        Me.Controls.Add(Me.btn_new)
        Me.Controls.Add(Me.Label1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frm_file_select"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "工事関連ファイル"
        Me.ResumeLayout(False)

    End Sub
End Class
