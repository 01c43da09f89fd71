<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frm_Analysis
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
        Me.Button1 = New System.Windows.Forms.Button
        Me.pic_rogo = New System.Windows.Forms.PictureBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.grp_period = New System.Windows.Forms.GroupBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.cmb_start_year = New System.Windows.Forms.ComboBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.cmb_start_month = New System.Windows.Forms.ComboBox
        Me.Label4 = New System.Windows.Forms.Label
        Me.Label5 = New System.Windows.Forms.Label
        Me.cmb_end_year = New System.Windows.Forms.ComboBox
        Me.Label6 = New System.Windows.Forms.Label
        Me.cmb_end_month = New System.Windows.Forms.ComboBox
        Me.Label7 = New System.Windows.Forms.Label
        Me.Label8 = New System.Windows.Forms.Label
        Me.cmb_start_fiscal_month = New System.Windows.Forms.ComboBox
        Me.Label9 = New System.Windows.Forms.Label
        Me.grp_div1 = New System.Windows.Forms.GroupBox
        Me.rdo_div1_person = New System.Windows.Forms.RadioButton
        Me.rdo_div1_month = New System.Windows.Forms.RadioButton
        Me.rdo_div1_inquiry = New System.Windows.Forms.RadioButton
        Me.grp_div2 = New System.Windows.Forms.GroupBox
        Me.rdo_div2_sales = New System.Windows.Forms.RadioButton
        Me.rdo_div2_margin = New System.Windows.Forms.RadioButton
        Me.rdo_div2_order = New System.Windows.Forms.RadioButton
        Me.Label10 = New System.Windows.Forms.Label
        Me.cmb_salesman = New System.Windows.Forms.ComboBox
        Me.grp_output = New System.Windows.Forms.GroupBox
        Me.btn_graph = New System.Windows.Forms.Button
        Me.btn_repetition = New System.Windows.Forms.Button
        Me.btn_ob_report = New System.Windows.Forms.Button
        Me.btn_all_repet = New System.Windows.Forms.Button
        Me.btn_rank_list = New System.Windows.Forms.Button
        Me.btn_cpo = New System.Windows.Forms.Button
        Me.btn_rfm = New System.Windows.Forms.Button
        Me.btn_layer_sample = New System.Windows.Forms.Button
        Me.btn_provisional = New System.Windows.Forms.Button
        Me.sfd_output = New System.Windows.Forms.SaveFileDialog
        CType(Me.pic_rogo, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grp_period.SuspendLayout()
        Me.grp_div1.SuspendLayout()
        Me.grp_div2.SuspendLayout()
        Me.grp_output.SuspendLayout()
        Me.SuspendLayout()
        '
        'Button1
        '
        Me.Button1.BackgroundImage = My.Resources.Resources.to_b
        Me.Button1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.Button1.Location = New System.Drawing.Point(16, 8)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(181, 34)
        Me.Button1.TabIndex = 1
        '
        'pic_rogo
        '
        Me.pic_rogo.BackgroundImage = My.Resources.Resources.head_rogo_b
        Me.pic_rogo.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.pic_rogo.Location = New System.Drawing.Point(730, 0)
        Me.pic_rogo.Name = "pic_rogo"
        Me.pic_rogo.Size = New System.Drawing.Size(241, 44)
        Me.pic_rogo.TabIndex = 2
        Me.pic_rogo.TabStop = False
        '
        'Label1
        '
        Me.Label1.Font = New System.Drawing.Font("MS UI Gothic", 15.75!, System.Drawing.FontStyle.Bold)
        Me.Label1.Location = New System.Drawing.Point(12, 67)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(400, 22)
        Me.Label1.TabIndex = 3
        Me.Label1.Text = "営業情報分析"
        '
        'grp_period
        '
        Me.grp_period.Controls.Add(Me.Label9)
        Me.grp_period.Controls.Add(Me.cmb_start_fiscal_month)
        Me.grp_period.Controls.Add(Me.Label8)
        Me.grp_period.Controls.Add(Me.Label7)
        Me.grp_period.Controls.Add(Me.cmb_end_month)
        Me.grp_period.Controls.Add(Me.Label6)
        Me.grp_period.Controls.Add(Me.cmb_end_year)
        Me.grp_period.Controls.Add(Me.Label5)
        Me.grp_period.Controls.Add(Me.Label4)
        Me.grp_period.Controls.Add(Me.cmb_start_month)
        Me.grp_period.Controls.Add(Me.Label3)
        Me.grp_period.Controls.Add(Me.cmb_start_year)
        Me.grp_period.Controls.Add(Me.Label2)
        Me.grp_period.Location = New System.Drawing.Point(16, 100)
        Me.grp_period.Name = "grp_period"
        Me.grp_period.Size = New System.Drawing.Size(460, 80)
        Me.grp_period.TabIndex = 4
        Me.grp_period.TabStop = False
        Me.grp_period.Text = "対象期間"
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(8, 24)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(34, 12)
        Me.Label2.TabIndex = 5
        Me.Label2.Text = "開始"
        '
        'cmb_start_year
        '
        Me.cmb_start_year.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmb_start_year.Location = New System.Drawing.Point(48, 20)
        Me.cmb_start_year.Name = "cmb_start_year"
        Me.cmb_start_year.Size = New System.Drawing.Size(70, 20)
        Me.cmb_start_year.TabIndex = 6
        '
        'Label3
        '
        Me.Label3.Location = New System.Drawing.Point(124, 24)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(12, 12)
        Me.Label3.TabIndex = 7
        Me.Label3.Text = "年"
        '
        'cmb_start_month
        '
        Me.cmb_start_month.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmb_start_month.Items.AddRange(New Object() {"01", "02", "03", "04", "05", "06", "07", "08", "09", "10", "11", "12"})
        Me.cmb_start_month.Location = New System.Drawing.Point(138, 20)
        Me.cmb_start_month.Name = "cmb_start_month"
        Me.cmb_start_month.Size = New System.Drawing.Size(45, 20)
        Me.cmb_start_month.TabIndex = 8
        '
        'Label4
        '
        Me.Label4.Location = New System.Drawing.Point(189, 24)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(12, 12)
        Me.Label4.TabIndex = 9
        Me.Label4.Text = "月"
        '
        'Label5
        '
        Me.Label5.Location = New System.Drawing.Point(230, 24)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(34, 12)
        Me.Label5.TabIndex = 10
        Me.Label5.Text = "終了"
        '
        'cmb_end_year
        '
        Me.cmb_end_year.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmb_end_year.Location = New System.Drawing.Point(270, 20)
        Me.cmb_end_year.Name = "cmb_end_year"
        Me.cmb_end_year.Size = New System.Drawing.Size(70, 20)
        Me.cmb_end_year.TabIndex = 11
        '
        'Label6
        '
        Me.Label6.Location = New System.Drawing.Point(346, 24)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(12, 12)
        Me.Label6.TabIndex = 12
        Me.Label6.Text = "年"
        '
        'cmb_end_month
        '
        Me.cmb_end_month.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmb_end_month.Items.AddRange(New Object() {"01", "02", "03", "04", "05", "06", "07", "08", "09", "10", "11", "12"})
        Me.cmb_end_month.Location = New System.Drawing.Point(360, 20)
        Me.cmb_end_month.Name = "cmb_end_month"
        Me.cmb_end_month.Size = New System.Drawing.Size(45, 20)
        Me.cmb_end_month.TabIndex = 13
        '
        'Label7
        '
        Me.Label7.Location = New System.Drawing.Point(411, 24)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(12, 12)
        Me.Label7.TabIndex = 14
        Me.Label7.Text = "月"
        '
        'Label8
        '
        Me.Label8.Location = New System.Drawing.Point(8, 52)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(54, 12)
        Me.Label8.TabIndex = 15
        Me.Label8.Text = "期首月"
        '
        'cmb_start_fiscal_month
        '
        Me.cmb_start_fiscal_month.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmb_start_fiscal_month.Items.AddRange(New Object() {"01", "02", "03", "04", "05", "06", "07", "08", "09", "10", "11", "12"})
        Me.cmb_start_fiscal_month.Location = New System.Drawing.Point(68, 48)
        Me.cmb_start_fiscal_month.Name = "cmb_start_fiscal_month"
        Me.cmb_start_fiscal_month.Size = New System.Drawing.Size(45, 20)
        Me.cmb_start_fiscal_month.TabIndex = 16
        '
        'Label9
        '
        Me.Label9.Location = New System.Drawing.Point(119, 52)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(12, 12)
        Me.Label9.TabIndex = 17
        Me.Label9.Text = "月"
        '
        'grp_div1
        '
        Me.grp_div1.Controls.Add(Me.rdo_div1_inquiry)
        Me.grp_div1.Controls.Add(Me.rdo_div1_month)
        Me.grp_div1.Controls.Add(Me.rdo_div1_person)
        Me.grp_div1.Location = New System.Drawing.Point(490, 100)
        Me.grp_div1.Name = "grp_div1"
        Me.grp_div1.Size = New System.Drawing.Size(230, 80)
        Me.grp_div1.TabIndex = 18
        Me.grp_div1.TabStop = False
        Me.grp_div1.Text = "集計区分"
        '
        'rdo_div1_person
        '
        Me.rdo_div1_person.Location = New System.Drawing.Point(10, 20)
        Me.rdo_div1_person.Name = "rdo_div1_person"
        Me.rdo_div1_person.Size = New System.Drawing.Size(100, 20)
        Me.rdo_div1_person.TabIndex = 19
        Me.rdo_div1_person.Text = "担当者別"
        Me.rdo_div1_person.UseVisualStyleBackColor = True
        '
        'rdo_div1_month
        '
        Me.rdo_div1_month.Location = New System.Drawing.Point(120, 20)
        Me.rdo_div1_month.Name = "rdo_div1_month"
        Me.rdo_div1_month.Size = New System.Drawing.Size(100, 20)
        Me.rdo_div1_month.TabIndex = 20
        Me.rdo_div1_month.Text = "月別"
        Me.rdo_div1_month.UseVisualStyleBackColor = True
        '
        'rdo_div1_inquiry
        '
        Me.rdo_div1_inquiry.Location = New System.Drawing.Point(10, 48)
        Me.rdo_div1_inquiry.Name = "rdo_div1_inquiry"
        Me.rdo_div1_inquiry.Size = New System.Drawing.Size(100, 20)
        Me.rdo_div1_inquiry.TabIndex = 21
        Me.rdo_div1_inquiry.Text = "引合区分別"
        Me.rdo_div1_inquiry.UseVisualStyleBackColor = True
        '
        'grp_div2
        '
        Me.grp_div2.Controls.Add(Me.rdo_div2_order)
        Me.grp_div2.Controls.Add(Me.rdo_div2_margin)
        Me.grp_div2.Controls.Add(Me.rdo_div2_sales)
        Me.grp_div2.Location = New System.Drawing.Point(730, 100)
        Me.grp_div2.Name = "grp_div2"
        Me.grp_div2.Size = New System.Drawing.Size(230, 80)
        Me.grp_div2.TabIndex = 22
        Me.grp_div2.TabStop = False
        Me.grp_div2.Text = "集計項目"
        '
        'rdo_div2_sales
        '
        Me.rdo_div2_sales.Location = New System.Drawing.Point(10, 20)
        Me.rdo_div2_sales.Name = "rdo_div2_sales"
        Me.rdo_div2_sales.Size = New System.Drawing.Size(100, 20)
        Me.rdo_div2_sales.TabIndex = 23
        Me.rdo_div2_sales.Text = "売上"
        Me.rdo_div2_sales.UseVisualStyleBackColor = True
        '
        'rdo_div2_margin
        '
        Me.rdo_div2_margin.Location = New System.Drawing.Point(120, 20)
        Me.rdo_div2_margin.Name = "rdo_div2_margin"
        Me.rdo_div2_margin.Size = New System.Drawing.Size(100, 20)
        Me.rdo_div2_margin.TabIndex = 24
        Me.rdo_div2_margin.Text = "粗利"
        Me.rdo_div2_margin.UseVisualStyleBackColor = True
        '
        'rdo_div2_order
        '
        Me.rdo_div2_order.Location = New System.Drawing.Point(10, 48)
        Me.rdo_div2_order.Name = "rdo_div2_order"
        Me.rdo_div2_order.Size = New System.Drawing.Size(100, 20)
        Me.rdo_div2_order.TabIndex = 25
        Me.rdo_div2_order.Text = "受注"
        Me.rdo_div2_order.UseVisualStyleBackColor = True
        '
        'Label10
        '
        Me.Label10.Location = New System.Drawing.Point(16, 194)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(54, 12)
        Me.Label10.TabIndex = 26
        Me.Label10.Text = "担当者"
        '
        'cmb_salesman
        '
        Me.cmb_salesman.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmb_salesman.Location = New System.Drawing.Point(76, 190)
        Me.cmb_salesman.Name = "cmb_salesman"
        Me.cmb_salesman.Size = New System.Drawing.Size(150, 20)
        Me.cmb_salesman.TabIndex = 27
        '
        'grp_output
        '
        Me.grp_output.Controls.Add(Me.btn_provisional)
        Me.grp_output.Controls.Add(Me.btn_layer_sample)
        Me.grp_output.Controls.Add(Me.btn_rfm)
        Me.grp_output.Controls.Add(Me.btn_cpo)
        Me.grp_output.Controls.Add(Me.btn_rank_list)
        Me.grp_output.Controls.Add(Me.btn_all_repet)
        Me.grp_output.Controls.Add(Me.btn_ob_report)
        Me.grp_output.Controls.Add(Me.btn_repetition)
        Me.grp_output.Controls.Add(Me.btn_graph)
        Me.grp_output.Location = New System.Drawing.Point(16, 224)
        Me.grp_output.Name = "grp_output"
        Me.grp_output.Size = New System.Drawing.Size(944, 170)
        Me.grp_output.TabIndex = 33
        Me.grp_output.TabStop = False
        Me.grp_output.Text = "出力"
        '
        'btn_graph
        '
        Me.btn_graph.BackColor = System.Drawing.Color.Gainsboro
        Me.btn_graph.Location = New System.Drawing.Point(12, 22)
        Me.btn_graph.Name = "btn_graph"
        Me.btn_graph.Size = New System.Drawing.Size(210, 34)
        Me.btn_graph.TabIndex = 34
        Me.btn_graph.Text = "グラフ出力"
        Me.btn_graph.UseVisualStyleBackColor = False
        '
        'btn_repetition
        '
        Me.btn_repetition.BackColor = System.Drawing.Color.Gainsboro
        Me.btn_repetition.Location = New System.Drawing.Point(12, 68)
        Me.btn_repetition.Name = "btn_repetition"
        Me.btn_repetition.Size = New System.Drawing.Size(210, 34)
        Me.btn_repetition.TabIndex = 38
        Me.btn_repetition.Text = "リピート分析"
        Me.btn_repetition.UseVisualStyleBackColor = False
        '
        'btn_ob_report
        '
        Me.btn_ob_report.BackColor = System.Drawing.Color.Gainsboro
        Me.btn_ob_report.Location = New System.Drawing.Point(242, 68)
        Me.btn_ob_report.Name = "btn_ob_report"
        Me.btn_ob_report.Size = New System.Drawing.Size(210, 34)
        Me.btn_ob_report.TabIndex = 39
        Me.btn_ob_report.Text = "年度別OB率"
        Me.btn_ob_report.UseVisualStyleBackColor = False
        '
        'btn_all_repet
        '
        Me.btn_all_repet.BackColor = System.Drawing.Color.Gainsboro
        Me.btn_all_repet.Location = New System.Drawing.Point(472, 68)
        Me.btn_all_repet.Name = "btn_all_repet"
        Me.btn_all_repet.Size = New System.Drawing.Size(210, 34)
        Me.btn_all_repet.TabIndex = 40
        Me.btn_all_repet.Text = "年度別顧客リピート率"
        Me.btn_all_repet.UseVisualStyleBackColor = False
        '
        'btn_rank_list
        '
        Me.btn_rank_list.BackColor = System.Drawing.Color.Gainsboro
        Me.btn_rank_list.Location = New System.Drawing.Point(702, 68)
        Me.btn_rank_list.Name = "btn_rank_list"
        Me.btn_rank_list.Size = New System.Drawing.Size(210, 34)
        Me.btn_rank_list.TabIndex = 41
        Me.btn_rank_list.Text = "ランク別一覧"
        Me.btn_rank_list.UseVisualStyleBackColor = False
        '
        'btn_cpo
        '
        Me.btn_cpo.BackColor = System.Drawing.Color.Gainsboro
        Me.btn_cpo.Location = New System.Drawing.Point(12, 114)
        Me.btn_cpo.Name = "btn_cpo"
        Me.btn_cpo.Size = New System.Drawing.Size(210, 34)
        Me.btn_cpo.TabIndex = 42
        Me.btn_cpo.Text = "CPO分析"
        Me.btn_cpo.UseVisualStyleBackColor = False
        '
        'btn_rfm
        '
        Me.btn_rfm.BackColor = System.Drawing.Color.Gainsboro
        Me.btn_rfm.Location = New System.Drawing.Point(242, 114)
        Me.btn_rfm.Name = "btn_rfm"
        Me.btn_rfm.Size = New System.Drawing.Size(210, 34)
        Me.btn_rfm.TabIndex = 43
        Me.btn_rfm.Text = "RFM分析"
        Me.btn_rfm.UseVisualStyleBackColor = False
        '
        'btn_layer_sample
        '
        Me.btn_layer_sample.BackColor = System.Drawing.Color.Gainsboro
        Me.btn_layer_sample.Location = New System.Drawing.Point(472, 114)
        Me.btn_layer_sample.Name = "btn_layer_sample"
        Me.btn_layer_sample.Size = New System.Drawing.Size(210, 34)
        Me.btn_layer_sample.TabIndex = 44
        Me.btn_layer_sample.Text = "サンプル層別事例"
        Me.btn_layer_sample.UseVisualStyleBackColor = False
        '
        'btn_provisional
        '
        Me.btn_provisional.BackColor = System.Drawing.Color.Gainsboro
        Me.btn_provisional.Location = New System.Drawing.Point(702, 114)
        Me.btn_provisional.Name = "btn_provisional"
        Me.btn_provisional.Size = New System.Drawing.Size(210, 34)
        Me.btn_provisional.TabIndex = 45
        Me.btn_provisional.Text = "分析対象追加データ"
        Me.btn_provisional.UseVisualStyleBackColor = False
        '
        'sfd_output
        '
        Me.sfd_output.Filter = "Excelファイル(*.xls)|*.xls"
        '
        'frm_Analysis
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(974, 724)
        Me.ControlBox = False
        Me.Controls.Add(Me.grp_output)
        Me.Controls.Add(Me.cmb_salesman)
        Me.Controls.Add(Me.Label10)
        Me.Controls.Add(Me.grp_div2)
        Me.Controls.Add(Me.grp_div1)
        Me.Controls.Add(Me.grp_period)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.pic_rogo)
        Me.Controls.Add(Me.Button1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frm_Analysis"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        CType(Me.pic_rogo, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grp_period.ResumeLayout(False)
        Me.grp_period.PerformLayout()
        Me.grp_div1.ResumeLayout(False)
        Me.grp_div1.PerformLayout()
        Me.grp_div2.ResumeLayout(False)
        Me.grp_div2.PerformLayout()
        Me.grp_output.ResumeLayout(False)
        Me.grp_output.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents pic_rogo As System.Windows.Forms.PictureBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents grp_period As System.Windows.Forms.GroupBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents cmb_start_year As System.Windows.Forms.ComboBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents cmb_start_month As System.Windows.Forms.ComboBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents cmb_end_year As System.Windows.Forms.ComboBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents cmb_end_month As System.Windows.Forms.ComboBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents cmb_start_fiscal_month As System.Windows.Forms.ComboBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents grp_div1 As System.Windows.Forms.GroupBox
    Friend WithEvents rdo_div1_person As System.Windows.Forms.RadioButton
    Friend WithEvents rdo_div1_month As System.Windows.Forms.RadioButton
    Friend WithEvents rdo_div1_inquiry As System.Windows.Forms.RadioButton
    Friend WithEvents grp_div2 As System.Windows.Forms.GroupBox
    Friend WithEvents rdo_div2_sales As System.Windows.Forms.RadioButton
    Friend WithEvents rdo_div2_margin As System.Windows.Forms.RadioButton
    Friend WithEvents rdo_div2_order As System.Windows.Forms.RadioButton
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents cmb_salesman As System.Windows.Forms.ComboBox
    Friend WithEvents grp_output As System.Windows.Forms.GroupBox
    Friend WithEvents btn_graph As System.Windows.Forms.Button
    Friend WithEvents btn_repetition As System.Windows.Forms.Button
    Friend WithEvents btn_ob_report As System.Windows.Forms.Button
    Friend WithEvents btn_all_repet As System.Windows.Forms.Button
    Friend WithEvents btn_rank_list As System.Windows.Forms.Button
    Friend WithEvents btn_cpo As System.Windows.Forms.Button
    Friend WithEvents btn_rfm As System.Windows.Forms.Button
    Friend WithEvents btn_layer_sample As System.Windows.Forms.Button
    Friend WithEvents btn_provisional As System.Windows.Forms.Button
    Friend WithEvents sfd_output As System.Windows.Forms.SaveFileDialog
End Class
