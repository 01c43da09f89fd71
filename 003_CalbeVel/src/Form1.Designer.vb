Partial Class Form1
    Inherits System.Windows.Forms.Form

    'メモ: 以下のプロシージャは Windows フォーム デザイナで必要です。
    'Windows フォーム デザイナを使用して変更できます。  
    'コード エディタを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Form1))
        Me.BackgroundWorkerBackUp = New System.ComponentModel.BackgroundWorker()
        Me.SaveFileDialog1 = New System.Windows.Forms.SaveFileDialog()
        Me.BtnEnd = New System.Windows.Forms.Button()
        Me.SaveFolder1 = New System.Windows.Forms.FolderBrowserDialog()
        Me.TabPage3 = New System.Windows.Forms.TabPage()
        Me.Panel5 = New System.Windows.Forms.Panel()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.rb_data_proc_type_2 = New System.Windows.Forms.RadioButton()
        Me.rb_data_proc_type_1 = New System.Windows.Forms.RadioButton()
        Me.grp_import2 = New System.Windows.Forms.GroupBox()
        Me.rb_nothing2 = New System.Windows.Forms.RadioButton()
        Me.rb_cus_house = New System.Windows.Forms.RadioButton()
        Me.btn_set_file = New System.Windows.Forms.Button()
        Me.PbImport = New System.Windows.Forms.ProgressBar()
        Me.btn_set_dir = New System.Windows.Forms.Button()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.TxtDir = New System.Windows.Forms.TextBox()
        Me.BtnCustomerHouse = New System.Windows.Forms.Button()
        Me.Label38 = New System.Windows.Forms.Label()
        Me.TxtFilePath = New System.Windows.Forms.TextBox()
        Me.grp_import3 = New System.Windows.Forms.GroupBox()
        Me.GroupBox5 = New System.Windows.Forms.GroupBox()
        Me.Label36 = New System.Windows.Forms.Label()
        Me.rb_tbl_diagnosis = New System.Windows.Forms.RadioButton()
        Me.rb_tbl_customer_history = New System.Windows.Forms.RadioButton()
        Me.GroupBox4 = New System.Windows.Forms.GroupBox()
        Me.Label35 = New System.Windows.Forms.Label()
        Me.rb_tbl_business5 = New System.Windows.Forms.RadioButton()
        Me.rb_tbl_business4 = New System.Windows.Forms.RadioButton()
        Me.rb_tbl_business3 = New System.Windows.Forms.RadioButton()
        Me.rb_tbl_business2 = New System.Windows.Forms.RadioButton()
        Me.rb_tbl_business1 = New System.Windows.Forms.RadioButton()
        Me.rb_nothing3 = New System.Windows.Forms.RadioButton()
        Me.rb_tbl_introducer = New System.Windows.Forms.RadioButton()
        Me.rb_tbl_customer_pet = New System.Windows.Forms.RadioButton()
        Me.rb_tbl_customer_family = New System.Windows.Forms.RadioButton()
        Me.rb_tbl_job = New System.Windows.Forms.RadioButton()
        Me.Label34 = New System.Windows.Forms.Label()
        Me.grp_import4 = New System.Windows.Forms.GroupBox()
        Me.rb_tbl_file = New System.Windows.Forms.RadioButton()
        Me.rb_tbl_memo = New System.Windows.Forms.RadioButton()
        Me.Label37 = New System.Windows.Forms.Label()
        Me.rb_tbl_subcontractor = New System.Windows.Forms.RadioButton()
        Me.rb_tbl_appliance = New System.Windows.Forms.RadioButton()
        Me.rb_nothing4 = New System.Windows.Forms.RadioButton()
        Me.grp_import1 = New System.Windows.Forms.GroupBox()
        Me.rb_nothing1 = New System.Windows.Forms.RadioButton()
        Me.rb_tbl_mst_persons_target = New System.Windows.Forms.RadioButton()
        Me.rb_tbl_mst_product = New System.Windows.Forms.RadioButton()
        Me.rb_tbl_mst_rank = New System.Windows.Forms.RadioButton()
        Me.rb_tbl_mst_subcontractor = New System.Windows.Forms.RadioButton()
        Me.rb_tbl_mst_person = New System.Windows.Forms.RadioButton()
        Me.rb_tbl_mst_group = New System.Windows.Forms.RadioButton()
        Me.rb_tbl_mst_company = New System.Windows.Forms.RadioButton()
        Me.rb_tbl_mst_user = New System.Windows.Forms.RadioButton()
        Me.rb_tbl_name = New System.Windows.Forms.RadioButton()
        Me.TabPage2 = New System.Windows.Forms.TabPage()
        Me.Panel4 = New System.Windows.Forms.Panel()
        Me.Label33 = New System.Windows.Forms.Label()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.txtDistFolder = New System.Windows.Forms.TextBox()
        Me.BtnSelectfolder = New System.Windows.Forms.Button()
        Me.txtSelectedFolder = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.BtnSelectfolder2 = New System.Windows.Forms.Button()
        Me.BtnRestore = New System.Windows.Forms.Button()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.PBRestore = New System.Windows.Forms.ProgressBar()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.BtnCancel2 = New System.Windows.Forms.Button()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.TabPage4 = New System.Windows.Forms.TabPage()
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.txtSaveLogoFolder = New System.Windows.Forms.TextBox()
        Me.BtnBackUp = New System.Windows.Forms.Button()
        Me.txtSaveFolder = New System.Windows.Forms.TextBox()
        Me.PBBackUP = New System.Windows.Forms.ProgressBar()
        Me.txtSaveDist = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.BtnFileBackUp = New System.Windows.Forms.Button()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.BtnSaveDBData = New System.Windows.Forms.Button()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.BtnLogoBuckUp = New System.Windows.Forms.Button()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.TabPage1 = New System.Windows.Forms.TabPage()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.Label27 = New System.Windows.Forms.Label()
        Me.BtnSelectFile = New System.Windows.Forms.Button()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.txtSelectMdb = New System.Windows.Forms.TextBox()
        Me.BtnDataTransfer = New System.Windows.Forms.Button()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.PbFromOld = New System.Windows.Forms.ProgressBar()
        Me.BtnCancel = New System.Windows.Forms.Button()
        Me.TabControl1 = New System.Windows.Forms.TabControl()
        Me.TabPage6 = New System.Windows.Forms.TabPage()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.PrgInit = New System.Windows.Forms.ProgressBar()
        Me.BtnInit = New System.Windows.Forms.Button()
        Me.Label25 = New System.Windows.Forms.Label()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.PrgDelJarnal = New System.Windows.Forms.ProgressBar()
        Me.BtnDelJarnal = New System.Windows.Forms.Button()
        Me.Label26 = New System.Windows.Forms.Label()
        Me.TabPage_ExportAll = New System.Windows.Forms.TabPage()
        Me.Panel6 = New System.Windows.Forms.Panel()
        Me.grp_csv_output_1 = New System.Windows.Forms.GroupBox()
        Me.chk_tbl_diagnosis = New System.Windows.Forms.CheckBox()
        Me.chk_tbl_customer_history = New System.Windows.Forms.CheckBox()
        Me.chk_tbl_introducer = New System.Windows.Forms.CheckBox()
        Me.chk_tbl_customer_pet = New System.Windows.Forms.CheckBox()
        Me.chk_tbl_customer_family = New System.Windows.Forms.CheckBox()
        Me.chk_tbl_job = New System.Windows.Forms.CheckBox()
        Me.btn_unselect_all_1 = New System.Windows.Forms.Button()
        Me.btn_select_all_1 = New System.Windows.Forms.Button()
        Me.chk_cus_house = New System.Windows.Forms.CheckBox()
        Me.pb_all_export = New System.Windows.Forms.ProgressBar()
        Me.Label28 = New System.Windows.Forms.Label()
        Me.btn_csv_output = New System.Windows.Forms.Button()
        Me.Label29 = New System.Windows.Forms.Label()
        Me.Label32 = New System.Windows.Forms.Label()
        Me.Label30 = New System.Windows.Forms.Label()
        Me.grp_csv_output_3 = New System.Windows.Forms.GroupBox()
        Me.chk_tbl_mst_persons_target = New System.Windows.Forms.CheckBox()
        Me.chk_tbl_mst_product = New System.Windows.Forms.CheckBox()
        Me.chk_tbl_mst_rank = New System.Windows.Forms.CheckBox()
        Me.chk_tbl_mst_person = New System.Windows.Forms.CheckBox()
        Me.chk_tbl_mst_subcontractor = New System.Windows.Forms.CheckBox()
        Me.chk_tbl_mst_group = New System.Windows.Forms.CheckBox()
        Me.chk_tbl_mst_company = New System.Windows.Forms.CheckBox()
        Me.chk_tbl_mst_user = New System.Windows.Forms.CheckBox()
        Me.btn_unselect_all_3 = New System.Windows.Forms.Button()
        Me.btn_select_all_3 = New System.Windows.Forms.Button()
        Me.chk_tbl_name = New System.Windows.Forms.CheckBox()
        Me.btn_set_out_path = New System.Windows.Forms.Button()
        Me.grp_csv_output_2 = New System.Windows.Forms.GroupBox()
        Me.chk_tbl_memo = New System.Windows.Forms.CheckBox()
        Me.chk_tbl_subcontractor = New System.Windows.Forms.CheckBox()
        Me.chk_tbl_appliance = New System.Windows.Forms.CheckBox()
        Me.chk_tbl_file = New System.Windows.Forms.CheckBox()
        Me.chk_tbl_business5 = New System.Windows.Forms.CheckBox()
        Me.chk_tbl_business4 = New System.Windows.Forms.CheckBox()
        Me.chk_tbl_business3 = New System.Windows.Forms.CheckBox()
        Me.chk_tbl_business2 = New System.Windows.Forms.CheckBox()
        Me.btn_unselect_all_2 = New System.Windows.Forms.Button()
        Me.btn_select_all_2 = New System.Windows.Forms.Button()
        Me.chk_tbl_business1 = New System.Windows.Forms.CheckBox()
        Me.txt_csv_output_path = New System.Windows.Forms.TextBox()
        Me.Label31 = New System.Windows.Forms.Label()
        Me.TabPage5 = New System.Windows.Forms.TabPage()
        Me.Panel7 = New System.Windows.Forms.Panel()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.BtnDBPath = New System.Windows.Forms.Button()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.TxtDBPath = New System.Windows.Forms.TextBox()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.txtInstance = New System.Windows.Forms.TextBox()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.BackgroundWorkerRestore = New System.ComponentModel.BackgroundWorker()
        Me.BackgroundWorkerImport = New System.ComponentModel.BackgroundWorker()
        Me.BackgroundWorkerFromOld = New System.ComponentModel.BackgroundWorker()
        Me.HelpProvider1 = New System.Windows.Forms.HelpProvider()
        Me.SaveFolderForCsvOutput = New System.Windows.Forms.FolderBrowserDialog()
        Me.BackgroundWorkerExportAll = New System.ComponentModel.BackgroundWorker()
        Me.Label39 = New System.Windows.Forms.Label()
        Me.Label40 = New System.Windows.Forms.Label()
        Me.Label41 = New System.Windows.Forms.Label()
        Me.TabPage3.SuspendLayout()
        Me.Panel5.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.grp_import2.SuspendLayout()
        Me.grp_import3.SuspendLayout()
        Me.GroupBox5.SuspendLayout()
        Me.GroupBox4.SuspendLayout()
        Me.grp_import4.SuspendLayout()
        Me.grp_import1.SuspendLayout()
        Me.TabPage2.SuspendLayout()
        Me.Panel4.SuspendLayout()
        Me.TabPage4.SuspendLayout()
        Me.Panel3.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.TabControl1.SuspendLayout()
        Me.TabPage6.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.TabPage_ExportAll.SuspendLayout()
        Me.Panel6.SuspendLayout()
        Me.grp_csv_output_1.SuspendLayout()
        Me.grp_csv_output_3.SuspendLayout()
        Me.grp_csv_output_2.SuspendLayout()
        Me.TabPage5.SuspendLayout()
        Me.Panel7.SuspendLayout()
        Me.SuspendLayout()
        '
        'BtnEnd
        '
        Me.BtnEnd.BackColor = System.Drawing.SystemColors.ActiveBorder
        Me.BtnEnd.Location = New System.Drawing.Point(570, 512)
        Me.BtnEnd.Name = "BtnEnd"
        Me.BtnEnd.Size = New System.Drawing.Size(137, 38)
        Me.BtnEnd.TabIndex = 1
        Me.BtnEnd.Text = "終了"
        Me.BtnEnd.UseVisualStyleBackColor = False
        '
        'TabPage3
        '
        Me.TabPage3.BackColor = System.Drawing.Color.BurlyWood
        Me.TabPage3.Controls.Add(Me.Panel5)
        Me.TabPage3.Location = New System.Drawing.Point(4, 22)
        Me.TabPage3.Margin = New System.Windows.Forms.Padding(0)
        Me.TabPage3.Name = "TabPage3"
        Me.TabPage3.Size = New System.Drawing.Size(691, 468)
        Me.TabPage3.TabIndex = 2
        Me.TabPage3.Text = "CSVファイルからインポート"
        Me.TabPage3.UseVisualStyleBackColor = True
        '
        'Panel5
        '
        Me.Panel5.Controls.Add(Me.GroupBox3)
        Me.Panel5.Controls.Add(Me.grp_import2)
        Me.Panel5.Controls.Add(Me.btn_set_file)
        Me.Panel5.Controls.Add(Me.PbImport)
        Me.Panel5.Controls.Add(Me.btn_set_dir)
        Me.Panel5.Controls.Add(Me.Label18)
        Me.Panel5.Controls.Add(Me.TxtDir)
        Me.Panel5.Controls.Add(Me.BtnCustomerHouse)
        Me.Panel5.Controls.Add(Me.Label38)
        Me.Panel5.Controls.Add(Me.TxtFilePath)
        Me.Panel5.Controls.Add(Me.grp_import3)
        Me.Panel5.Controls.Add(Me.grp_import1)
        Me.Panel5.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel5.Location = New System.Drawing.Point(0, 0)
        Me.Panel5.Margin = New System.Windows.Forms.Padding(0)
        Me.Panel5.Name = "Panel5"
        Me.Panel5.Size = New System.Drawing.Size(691, 468)
        Me.Panel5.TabIndex = 100
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.rb_data_proc_type_2)
        Me.GroupBox3.Controls.Add(Me.rb_data_proc_type_1)
        Me.GroupBox3.Location = New System.Drawing.Point(9, 350)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(671, 37)
        Me.GroupBox3.TabIndex = 100
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "重複データの更新方法"
        '
        'rb_data_proc_type_2
        '
        Me.rb_data_proc_type_2.AutoSize = True
        Me.rb_data_proc_type_2.Location = New System.Drawing.Point(308, 16)
        Me.rb_data_proc_type_2.Name = "rb_data_proc_type_2"
        Me.rb_data_proc_type_2.Size = New System.Drawing.Size(196, 16)
        Me.rb_data_proc_type_2.TabIndex = 1
        Me.rb_data_proc_type_2.Text = "キーが同じデータの場合、上書きする"
        Me.rb_data_proc_type_2.UseVisualStyleBackColor = True
        '
        'rb_data_proc_type_1
        '
        Me.rb_data_proc_type_1.AutoSize = True
        Me.rb_data_proc_type_1.Checked = True
        Me.rb_data_proc_type_1.Location = New System.Drawing.Point(16, 16)
        Me.rb_data_proc_type_1.Name = "rb_data_proc_type_1"
        Me.rb_data_proc_type_1.Size = New System.Drawing.Size(268, 16)
        Me.rb_data_proc_type_1.TabIndex = 0
        Me.rb_data_proc_type_1.TabStop = True
        Me.rb_data_proc_type_1.Text = "キーが同じデータの場合、スキップする(上書きしない)"
        Me.rb_data_proc_type_1.UseVisualStyleBackColor = True
        '
        'grp_import2
        '
        Me.grp_import2.BackColor = System.Drawing.Color.Tan
        Me.grp_import2.Controls.Add(Me.rb_nothing2)
        Me.grp_import2.Controls.Add(Me.rb_cus_house)
        Me.grp_import2.Location = New System.Drawing.Point(170, 7)
        Me.grp_import2.Name = "grp_import2"
        Me.grp_import2.Size = New System.Drawing.Size(155, 339)
        Me.grp_import2.TabIndex = 12
        Me.grp_import2.TabStop = False
        Me.grp_import2.Text = "顧客と物件情報"
        '
        'rb_nothing2
        '
        Me.rb_nothing2.AutoSize = True
        Me.rb_nothing2.Checked = True
        Me.rb_nothing2.Location = New System.Drawing.Point(17, 41)
        Me.rb_nothing2.Name = "rb_nothing2"
        Me.rb_nothing2.Size = New System.Drawing.Size(42, 16)
        Me.rb_nothing2.TabIndex = 14
        Me.rb_nothing2.TabStop = True
        Me.rb_nothing2.Text = "なし"
        Me.rb_nothing2.UseVisualStyleBackColor = True
        '
        'rb_cus_house
        '
        Me.rb_cus_house.AutoSize = True
        Me.rb_cus_house.Location = New System.Drawing.Point(17, 19)
        Me.rb_cus_house.Name = "rb_cus_house"
        Me.rb_cus_house.Size = New System.Drawing.Size(103, 16)
        Me.rb_cus_house.TabIndex = 13
        Me.rb_cus_house.Text = "顧客と物件情報"
        Me.rb_cus_house.UseVisualStyleBackColor = True
        '
        'btn_set_file
        '
        Me.btn_set_file.BackColor = System.Drawing.SystemColors.ActiveBorder
        Me.btn_set_file.Location = New System.Drawing.Point(570, 416)
        Me.btn_set_file.Name = "btn_set_file"
        Me.btn_set_file.Size = New System.Drawing.Size(95, 23)
        Me.btn_set_file.TabIndex = 35
        Me.btn_set_file.Text = "ファイル選択"
        Me.btn_set_file.UseVisualStyleBackColor = False
        '
        'PbImport
        '
        Me.PbImport.Location = New System.Drawing.Point(30, 441)
        Me.PbImport.Name = "PbImport"
        Me.PbImport.Size = New System.Drawing.Size(534, 23)
        Me.PbImport.TabIndex = 1
        '
        'btn_set_dir
        '
        Me.btn_set_dir.BackColor = System.Drawing.SystemColors.ActiveBorder
        Me.btn_set_dir.Enabled = False
        Me.btn_set_dir.Location = New System.Drawing.Point(570, 391)
        Me.btn_set_dir.Name = "btn_set_dir"
        Me.btn_set_dir.Size = New System.Drawing.Size(95, 23)
        Me.btn_set_dir.TabIndex = 34
        Me.btn_set_dir.Text = "フォルダ選択"
        Me.btn_set_dir.UseVisualStyleBackColor = False
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Location = New System.Drawing.Point(29, 421)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(87, 12)
        Me.Label18.TabIndex = 2
        Me.Label18.Text = "選択したファイル："
        '
        'TxtDir
        '
        Me.TxtDir.Location = New System.Drawing.Point(123, 393)
        Me.TxtDir.Name = "TxtDir"
        Me.TxtDir.ReadOnly = True
        Me.TxtDir.Size = New System.Drawing.Size(441, 19)
        Me.TxtDir.TabIndex = 98
        '
        'BtnCustomerHouse
        '
        Me.BtnCustomerHouse.BackColor = System.Drawing.SystemColors.ActiveBorder
        Me.BtnCustomerHouse.Location = New System.Drawing.Point(570, 441)
        Me.BtnCustomerHouse.Name = "BtnCustomerHouse"
        Me.BtnCustomerHouse.Size = New System.Drawing.Size(95, 23)
        Me.BtnCustomerHouse.TabIndex = 36
        Me.BtnCustomerHouse.Text = "インポート実行"
        Me.BtnCustomerHouse.UseVisualStyleBackColor = False
        '
        'Label38
        '
        Me.Label38.AutoSize = True
        Me.Label38.Location = New System.Drawing.Point(29, 396)
        Me.Label38.Name = "Label38"
        Me.Label38.Size = New System.Drawing.Size(88, 12)
        Me.Label38.TabIndex = 12
        Me.Label38.Text = "選択したフォルダ："
        '
        'TxtFilePath
        '
        Me.TxtFilePath.Location = New System.Drawing.Point(123, 418)
        Me.TxtFilePath.Name = "TxtFilePath"
        Me.TxtFilePath.ReadOnly = True
        Me.TxtFilePath.Size = New System.Drawing.Size(441, 19)
        Me.TxtFilePath.TabIndex = 99
        '
        'grp_import3
        '
        Me.grp_import3.BackColor = System.Drawing.Color.Tan
        Me.grp_import3.Controls.Add(Me.GroupBox5)
        Me.grp_import3.Controls.Add(Me.rb_tbl_diagnosis)
        Me.grp_import3.Controls.Add(Me.rb_tbl_customer_history)
        Me.grp_import3.Controls.Add(Me.GroupBox4)
        Me.grp_import3.Controls.Add(Me.rb_tbl_business5)
        Me.grp_import3.Controls.Add(Me.rb_tbl_business4)
        Me.grp_import3.Controls.Add(Me.rb_tbl_business3)
        Me.grp_import3.Controls.Add(Me.rb_tbl_business2)
        Me.grp_import3.Controls.Add(Me.rb_tbl_business1)
        Me.grp_import3.Controls.Add(Me.rb_nothing3)
        Me.grp_import3.Controls.Add(Me.rb_tbl_introducer)
        Me.grp_import3.Controls.Add(Me.rb_tbl_customer_pet)
        Me.grp_import3.Controls.Add(Me.rb_tbl_customer_family)
        Me.grp_import3.Controls.Add(Me.rb_tbl_job)
        Me.grp_import3.Controls.Add(Me.Label34)
        Me.grp_import3.Controls.Add(Me.grp_import4)
        Me.grp_import3.Location = New System.Drawing.Point(330, 7)
        Me.grp_import3.Name = "grp_import3"
        Me.grp_import3.Size = New System.Drawing.Size(350, 339)
        Me.grp_import3.TabIndex = 15
        Me.grp_import3.TabStop = False
        Me.grp_import3.Text = "顧客詳細と営業情報"
        '
        'GroupBox5
        '
        Me.GroupBox5.Controls.Add(Me.Label36)
        Me.GroupBox5.Location = New System.Drawing.Point(8, 189)
        Me.GroupBox5.Name = "GroupBox5"
        Me.GroupBox5.Size = New System.Drawing.Size(23, 108)
        Me.GroupBox5.TabIndex = 28
        Me.GroupBox5.TabStop = False
        '
        'Label36
        '
        Me.Label36.AutoSize = True
        Me.Label36.Location = New System.Drawing.Point(4, 33)
        Me.Label36.Name = "Label36"
        Me.Label36.Size = New System.Drawing.Size(17, 48)
        Me.Label36.TabIndex = 0
        Me.Label36.Text = "営" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "業" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "情" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "報"
        '
        'rb_tbl_diagnosis
        '
        Me.rb_tbl_diagnosis.AutoSize = True
        Me.rb_tbl_diagnosis.Location = New System.Drawing.Point(37, 171)
        Me.rb_tbl_diagnosis.Name = "rb_tbl_diagnosis"
        Me.rb_tbl_diagnosis.Size = New System.Drawing.Size(71, 16)
        Me.rb_tbl_diagnosis.TabIndex = 21
        Me.rb_tbl_diagnosis.Text = "診断情報"
        Me.rb_tbl_diagnosis.UseVisualStyleBackColor = True
        '
        'rb_tbl_customer_history
        '
        Me.rb_tbl_customer_history.AutoSize = True
        Me.rb_tbl_customer_history.Location = New System.Drawing.Point(37, 149)
        Me.rb_tbl_customer_history.Name = "rb_tbl_customer_history"
        Me.rb_tbl_customer_history.Size = New System.Drawing.Size(71, 16)
        Me.rb_tbl_customer_history.TabIndex = 20
        Me.rb_tbl_customer_history.Text = "履歴情報"
        Me.rb_tbl_customer_history.UseVisualStyleBackColor = True
        '
        'GroupBox4
        '
        Me.GroupBox4.Controls.Add(Me.Label35)
        Me.GroupBox4.Location = New System.Drawing.Point(8, 57)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(23, 130)
        Me.GroupBox4.TabIndex = 27
        Me.GroupBox4.TabStop = False
        '
        'Label35
        '
        Me.Label35.AutoSize = True
        Me.Label35.Location = New System.Drawing.Point(4, 42)
        Me.Label35.Name = "Label35"
        Me.Label35.Size = New System.Drawing.Size(17, 48)
        Me.Label35.TabIndex = 0
        Me.Label35.Text = "顧" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "客" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "詳" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "細"
        '
        'rb_tbl_business5
        '
        Me.rb_tbl_business5.AutoSize = True
        Me.rb_tbl_business5.Location = New System.Drawing.Point(37, 281)
        Me.rb_tbl_business5.Name = "rb_tbl_business5"
        Me.rb_tbl_business5.Size = New System.Drawing.Size(101, 16)
        Me.rb_tbl_business5.TabIndex = 26
        Me.rb_tbl_business5.Text = "中止・延期情報"
        Me.rb_tbl_business5.UseVisualStyleBackColor = True
        '
        'rb_tbl_business4
        '
        Me.rb_tbl_business4.AutoSize = True
        Me.rb_tbl_business4.Location = New System.Drawing.Point(37, 259)
        Me.rb_tbl_business4.Name = "rb_tbl_business4"
        Me.rb_tbl_business4.Size = New System.Drawing.Size(71, 16)
        Me.rb_tbl_business4.TabIndex = 25
        Me.rb_tbl_business4.Text = "逸注情報"
        Me.rb_tbl_business4.UseVisualStyleBackColor = True
        '
        'rb_tbl_business3
        '
        Me.rb_tbl_business3.AutoSize = True
        Me.rb_tbl_business3.Location = New System.Drawing.Point(37, 237)
        Me.rb_tbl_business3.Name = "rb_tbl_business3"
        Me.rb_tbl_business3.Size = New System.Drawing.Size(92, 16)
        Me.rb_tbl_business3.TabIndex = 24
        Me.rb_tbl_business3.Text = "引渡し済情報"
        Me.rb_tbl_business3.UseVisualStyleBackColor = True
        '
        'rb_tbl_business2
        '
        Me.rb_tbl_business2.AutoSize = True
        Me.rb_tbl_business2.Location = New System.Drawing.Point(37, 215)
        Me.rb_tbl_business2.Name = "rb_tbl_business2"
        Me.rb_tbl_business2.Size = New System.Drawing.Size(71, 16)
        Me.rb_tbl_business2.TabIndex = 23
        Me.rb_tbl_business2.Text = "受注情報"
        Me.rb_tbl_business2.UseVisualStyleBackColor = True
        '
        'rb_tbl_business1
        '
        Me.rb_tbl_business1.AutoSize = True
        Me.rb_tbl_business1.Location = New System.Drawing.Point(37, 193)
        Me.rb_tbl_business1.Name = "rb_tbl_business1"
        Me.rb_tbl_business1.Size = New System.Drawing.Size(113, 16)
        Me.rb_tbl_business1.TabIndex = 22
        Me.rb_tbl_business1.Text = "引合・折衝中情報"
        Me.rb_tbl_business1.UseVisualStyleBackColor = True
        '
        'rb_nothing3
        '
        Me.rb_nothing3.AutoSize = True
        Me.rb_nothing3.Checked = True
        Me.rb_nothing3.Location = New System.Drawing.Point(37, 303)
        Me.rb_nothing3.Name = "rb_nothing3"
        Me.rb_nothing3.Size = New System.Drawing.Size(42, 16)
        Me.rb_nothing3.TabIndex = 27
        Me.rb_nothing3.TabStop = True
        Me.rb_nothing3.Text = "なし"
        Me.rb_nothing3.UseVisualStyleBackColor = True
        '
        'rb_tbl_introducer
        '
        Me.rb_tbl_introducer.AutoSize = True
        Me.rb_tbl_introducer.Location = New System.Drawing.Point(37, 127)
        Me.rb_tbl_introducer.Name = "rb_tbl_introducer"
        Me.rb_tbl_introducer.Size = New System.Drawing.Size(83, 16)
        Me.rb_tbl_introducer.TabIndex = 19
        Me.rb_tbl_introducer.Text = "紹介者情報"
        Me.rb_tbl_introducer.UseVisualStyleBackColor = True
        '
        'rb_tbl_customer_pet
        '
        Me.rb_tbl_customer_pet.AutoSize = True
        Me.rb_tbl_customer_pet.Location = New System.Drawing.Point(37, 105)
        Me.rb_tbl_customer_pet.Name = "rb_tbl_customer_pet"
        Me.rb_tbl_customer_pet.Size = New System.Drawing.Size(72, 16)
        Me.rb_tbl_customer_pet.TabIndex = 18
        Me.rb_tbl_customer_pet.Text = "ペット情報"
        Me.rb_tbl_customer_pet.UseVisualStyleBackColor = True
        '
        'rb_tbl_customer_family
        '
        Me.rb_tbl_customer_family.AutoSize = True
        Me.rb_tbl_customer_family.Location = New System.Drawing.Point(37, 83)
        Me.rb_tbl_customer_family.Name = "rb_tbl_customer_family"
        Me.rb_tbl_customer_family.Size = New System.Drawing.Size(71, 16)
        Me.rb_tbl_customer_family.TabIndex = 17
        Me.rb_tbl_customer_family.Text = "家族情報"
        Me.rb_tbl_customer_family.UseVisualStyleBackColor = True
        '
        'rb_tbl_job
        '
        Me.rb_tbl_job.AutoSize = True
        Me.rb_tbl_job.Location = New System.Drawing.Point(37, 61)
        Me.rb_tbl_job.Name = "rb_tbl_job"
        Me.rb_tbl_job.Size = New System.Drawing.Size(107, 16)
        Me.rb_tbl_job.TabIndex = 16
        Me.rb_tbl_job.Text = "顧客勤務先情報"
        Me.rb_tbl_job.UseVisualStyleBackColor = True
        '
        'Label34
        '
        Me.Label34.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label34.ForeColor = System.Drawing.Color.Firebrick
        Me.Label34.Location = New System.Drawing.Point(8, 19)
        Me.Label34.Name = "Label34"
        Me.Label34.Size = New System.Drawing.Size(132, 36)
        Me.Label34.TabIndex = 16
        Me.Label34.Text = "※「顧客と物件情報」の登録後、ご利用ください。" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        '
        'grp_import4
        '
        Me.grp_import4.BackColor = System.Drawing.Color.Tan
        Me.grp_import4.Controls.Add(Me.rb_tbl_file)
        Me.grp_import4.Controls.Add(Me.rb_tbl_memo)
        Me.grp_import4.Controls.Add(Me.Label37)
        Me.grp_import4.Controls.Add(Me.rb_tbl_subcontractor)
        Me.grp_import4.Controls.Add(Me.rb_tbl_appliance)
        Me.grp_import4.Controls.Add(Me.rb_nothing4)
        Me.grp_import4.Location = New System.Drawing.Point(169, 17)
        Me.grp_import4.Name = "grp_import4"
        Me.grp_import4.Size = New System.Drawing.Size(170, 313)
        Me.grp_import4.TabIndex = 28
        Me.grp_import4.TabStop = False
        Me.grp_import4.Text = "営業情報"
        '
        'rb_tbl_file
        '
        Me.rb_tbl_file.AutoSize = True
        Me.rb_tbl_file.ForeColor = System.Drawing.Color.Blue
        Me.rb_tbl_file.Location = New System.Drawing.Point(15, 132)
        Me.rb_tbl_file.Name = "rb_tbl_file"
        Me.rb_tbl_file.Size = New System.Drawing.Size(105, 16)
        Me.rb_tbl_file.TabIndex = 29
        Me.rb_tbl_file.Text = "関連ファイル情報"
        Me.rb_tbl_file.UseVisualStyleBackColor = True
        '
        'rb_tbl_memo
        '
        Me.rb_tbl_memo.AutoSize = True
        Me.rb_tbl_memo.Location = New System.Drawing.Point(15, 198)
        Me.rb_tbl_memo.Name = "rb_tbl_memo"
        Me.rb_tbl_memo.Size = New System.Drawing.Size(88, 16)
        Me.rb_tbl_memo.TabIndex = 32
        Me.rb_tbl_memo.Text = "商談メモ情報"
        Me.rb_tbl_memo.UseVisualStyleBackColor = True
        '
        'Label37
        '
        Me.Label37.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label37.ForeColor = System.Drawing.Color.Firebrick
        Me.Label37.Location = New System.Drawing.Point(13, 15)
        Me.Label37.Name = "Label37"
        Me.Label37.Size = New System.Drawing.Size(148, 115)
        Me.Label37.TabIndex = 17
        Me.Label37.Text = "※「顧客と物件情報」、「工事名のある営業情報（引合・折衝中情報、受注情報、引渡し済情報、逸注情報、中止・延期情報）" & _
            "」登録後、使用してください。器具情報の場合は、「商品情報マスタ」を先に登録してください。"
        '
        'rb_tbl_subcontractor
        '
        Me.rb_tbl_subcontractor.AutoSize = True
        Me.rb_tbl_subcontractor.Location = New System.Drawing.Point(15, 176)
        Me.rb_tbl_subcontractor.Name = "rb_tbl_subcontractor"
        Me.rb_tbl_subcontractor.Size = New System.Drawing.Size(95, 16)
        Me.rb_tbl_subcontractor.TabIndex = 31
        Me.rb_tbl_subcontractor.Text = "協力業者情報"
        Me.rb_tbl_subcontractor.UseVisualStyleBackColor = True
        '
        'rb_tbl_appliance
        '
        Me.rb_tbl_appliance.AutoSize = True
        Me.rb_tbl_appliance.Location = New System.Drawing.Point(15, 154)
        Me.rb_tbl_appliance.Name = "rb_tbl_appliance"
        Me.rb_tbl_appliance.Size = New System.Drawing.Size(71, 16)
        Me.rb_tbl_appliance.TabIndex = 30
        Me.rb_tbl_appliance.Text = "器具情報"
        Me.rb_tbl_appliance.UseVisualStyleBackColor = True
        '
        'rb_nothing4
        '
        Me.rb_nothing4.AutoSize = True
        Me.rb_nothing4.Checked = True
        Me.rb_nothing4.Location = New System.Drawing.Point(15, 220)
        Me.rb_nothing4.Name = "rb_nothing4"
        Me.rb_nothing4.Size = New System.Drawing.Size(42, 16)
        Me.rb_nothing4.TabIndex = 33
        Me.rb_nothing4.TabStop = True
        Me.rb_nothing4.Text = "なし"
        Me.rb_nothing4.UseVisualStyleBackColor = True
        '
        'grp_import1
        '
        Me.grp_import1.BackColor = System.Drawing.Color.Tan
        Me.grp_import1.Controls.Add(Me.rb_nothing1)
        Me.grp_import1.Controls.Add(Me.rb_tbl_mst_persons_target)
        Me.grp_import1.Controls.Add(Me.rb_tbl_mst_product)
        Me.grp_import1.Controls.Add(Me.rb_tbl_mst_rank)
        Me.grp_import1.Controls.Add(Me.rb_tbl_mst_subcontractor)
        Me.grp_import1.Controls.Add(Me.rb_tbl_mst_person)
        Me.grp_import1.Controls.Add(Me.rb_tbl_mst_group)
        Me.grp_import1.Controls.Add(Me.rb_tbl_mst_company)
        Me.grp_import1.Controls.Add(Me.rb_tbl_mst_user)
        Me.grp_import1.Controls.Add(Me.rb_tbl_name)
        Me.grp_import1.Location = New System.Drawing.Point(9, 7)
        Me.grp_import1.Name = "grp_import1"
        Me.grp_import1.Size = New System.Drawing.Size(155, 339)
        Me.grp_import1.TabIndex = 1
        Me.grp_import1.TabStop = False
        Me.grp_import1.Text = "マスタ情報"
        '
        'rb_nothing1
        '
        Me.rb_nothing1.AutoSize = True
        Me.rb_nothing1.Checked = True
        Me.rb_nothing1.Location = New System.Drawing.Point(16, 216)
        Me.rb_nothing1.Name = "rb_nothing1"
        Me.rb_nothing1.Size = New System.Drawing.Size(42, 16)
        Me.rb_nothing1.TabIndex = 11
        Me.rb_nothing1.TabStop = True
        Me.rb_nothing1.Text = "なし"
        Me.rb_nothing1.UseVisualStyleBackColor = True
        '
        'rb_tbl_mst_persons_target
        '
        Me.rb_tbl_mst_persons_target.AutoSize = True
        Me.rb_tbl_mst_persons_target.Location = New System.Drawing.Point(16, 194)
        Me.rb_tbl_mst_persons_target.Name = "rb_tbl_mst_persons_target"
        Me.rb_tbl_mst_persons_target.Size = New System.Drawing.Size(109, 16)
        Me.rb_tbl_mst_persons_target.TabIndex = 10
        Me.rb_tbl_mst_persons_target.Text = "担当者目標マスタ"
        Me.rb_tbl_mst_persons_target.UseVisualStyleBackColor = True
        '
        'rb_tbl_mst_product
        '
        Me.rb_tbl_mst_product.AutoSize = True
        Me.rb_tbl_mst_product.Location = New System.Drawing.Point(16, 172)
        Me.rb_tbl_mst_product.Name = "rb_tbl_mst_product"
        Me.rb_tbl_mst_product.Size = New System.Drawing.Size(97, 16)
        Me.rb_tbl_mst_product.TabIndex = 9
        Me.rb_tbl_mst_product.Text = "商品情報マスタ"
        Me.rb_tbl_mst_product.UseVisualStyleBackColor = True
        '
        'rb_tbl_mst_rank
        '
        Me.rb_tbl_mst_rank.AutoSize = True
        Me.rb_tbl_mst_rank.Location = New System.Drawing.Point(16, 150)
        Me.rb_tbl_mst_rank.Name = "rb_tbl_mst_rank"
        Me.rb_tbl_mst_rank.Size = New System.Drawing.Size(74, 16)
        Me.rb_tbl_mst_rank.TabIndex = 8
        Me.rb_tbl_mst_rank.Text = "ランクマスタ"
        Me.rb_tbl_mst_rank.UseVisualStyleBackColor = True
        '
        'rb_tbl_mst_subcontractor
        '
        Me.rb_tbl_mst_subcontractor.AutoSize = True
        Me.rb_tbl_mst_subcontractor.Location = New System.Drawing.Point(16, 106)
        Me.rb_tbl_mst_subcontractor.Name = "rb_tbl_mst_subcontractor"
        Me.rb_tbl_mst_subcontractor.Size = New System.Drawing.Size(97, 16)
        Me.rb_tbl_mst_subcontractor.TabIndex = 6
        Me.rb_tbl_mst_subcontractor.Text = "協力業者マスタ"
        Me.rb_tbl_mst_subcontractor.UseVisualStyleBackColor = True
        '
        'rb_tbl_mst_person
        '
        Me.rb_tbl_mst_person.AutoSize = True
        Me.rb_tbl_mst_person.Location = New System.Drawing.Point(16, 128)
        Me.rb_tbl_mst_person.Name = "rb_tbl_mst_person"
        Me.rb_tbl_mst_person.Size = New System.Drawing.Size(85, 16)
        Me.rb_tbl_mst_person.TabIndex = 7
        Me.rb_tbl_mst_person.Text = "担当者マスタ"
        Me.rb_tbl_mst_person.UseVisualStyleBackColor = True
        '
        'rb_tbl_mst_group
        '
        Me.rb_tbl_mst_group.AutoSize = True
        Me.rb_tbl_mst_group.Location = New System.Drawing.Point(16, 84)
        Me.rb_tbl_mst_group.Name = "rb_tbl_mst_group"
        Me.rb_tbl_mst_group.Size = New System.Drawing.Size(87, 16)
        Me.rb_tbl_mst_group.TabIndex = 5
        Me.rb_tbl_mst_group.Text = "グループマスタ"
        Me.rb_tbl_mst_group.UseVisualStyleBackColor = True
        '
        'rb_tbl_mst_company
        '
        Me.rb_tbl_mst_company.AutoSize = True
        Me.rb_tbl_mst_company.ForeColor = System.Drawing.Color.Blue
        Me.rb_tbl_mst_company.Location = New System.Drawing.Point(16, 62)
        Me.rb_tbl_mst_company.Name = "rb_tbl_mst_company"
        Me.rb_tbl_mst_company.Size = New System.Drawing.Size(73, 16)
        Me.rb_tbl_mst_company.TabIndex = 4
        Me.rb_tbl_mst_company.Text = "自社マスタ"
        Me.rb_tbl_mst_company.UseVisualStyleBackColor = True
        '
        'rb_tbl_mst_user
        '
        Me.rb_tbl_mst_user.AutoSize = True
        Me.rb_tbl_mst_user.Location = New System.Drawing.Point(16, 40)
        Me.rb_tbl_mst_user.Name = "rb_tbl_mst_user"
        Me.rb_tbl_mst_user.Size = New System.Drawing.Size(79, 16)
        Me.rb_tbl_mst_user.TabIndex = 3
        Me.rb_tbl_mst_user.Text = "ユーザマスタ"
        Me.rb_tbl_mst_user.UseVisualStyleBackColor = True
        '
        'rb_tbl_name
        '
        Me.rb_tbl_name.AutoSize = True
        Me.rb_tbl_name.Location = New System.Drawing.Point(16, 18)
        Me.rb_tbl_name.Name = "rb_tbl_name"
        Me.rb_tbl_name.Size = New System.Drawing.Size(73, 16)
        Me.rb_tbl_name.TabIndex = 2
        Me.rb_tbl_name.Text = "名称マスタ"
        Me.rb_tbl_name.UseVisualStyleBackColor = True
        '
        'TabPage2
        '
        Me.TabPage2.BackColor = System.Drawing.Color.BurlyWood
        Me.TabPage2.Controls.Add(Me.Panel4)
        Me.TabPage2.Location = New System.Drawing.Point(4, 22)
        Me.TabPage2.Margin = New System.Windows.Forms.Padding(0)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Size = New System.Drawing.Size(691, 468)
        Me.TabPage2.TabIndex = 1
        Me.TabPage2.Text = "データリストア"
        Me.TabPage2.UseVisualStyleBackColor = True
        '
        'Panel4
        '
        Me.Panel4.Controls.Add(Me.Label41)
        Me.Panel4.Controls.Add(Me.Label33)
        Me.Panel4.Controls.Add(Me.Label12)
        Me.Panel4.Controls.Add(Me.txtDistFolder)
        Me.Panel4.Controls.Add(Me.BtnSelectfolder)
        Me.Panel4.Controls.Add(Me.txtSelectedFolder)
        Me.Panel4.Controls.Add(Me.Label4)
        Me.Panel4.Controls.Add(Me.BtnSelectfolder2)
        Me.Panel4.Controls.Add(Me.BtnRestore)
        Me.Panel4.Controls.Add(Me.Label16)
        Me.Panel4.Controls.Add(Me.PBRestore)
        Me.Panel4.Controls.Add(Me.Label17)
        Me.Panel4.Controls.Add(Me.BtnCancel2)
        Me.Panel4.Controls.Add(Me.Label15)
        Me.Panel4.Controls.Add(Me.Label14)
        Me.Panel4.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel4.Location = New System.Drawing.Point(0, 0)
        Me.Panel4.Margin = New System.Windows.Forms.Padding(0)
        Me.Panel4.Name = "Panel4"
        Me.Panel4.Size = New System.Drawing.Size(691, 468)
        Me.Panel4.TabIndex = 22
        '
        'Label33
        '
        Me.Label33.AutoSize = True
        Me.Label33.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label33.ForeColor = System.Drawing.Color.Firebrick
        Me.Label33.Location = New System.Drawing.Point(42, 38)
        Me.Label33.Name = "Label33"
        Me.Label33.Size = New System.Drawing.Size(364, 12)
        Me.Label33.TabIndex = 22
        Me.Label33.Text = "異なるバージョンからバックアップしたデータを使用することはできません。"
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label12.Location = New System.Drawing.Point(18, 15)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(372, 16)
        Me.Label12.TabIndex = 10
        Me.Label12.Text = "１．バックアップデータのあるフォルダを指定してください。"
        '
        'txtDistFolder
        '
        Me.txtDistFolder.Location = New System.Drawing.Point(118, 198)
        Me.txtDistFolder.Name = "txtDistFolder"
        Me.txtDistFolder.ReadOnly = True
        Me.txtDistFolder.Size = New System.Drawing.Size(438, 19)
        Me.txtDistFolder.TabIndex = 21
        '
        'BtnSelectfolder
        '
        Me.BtnSelectfolder.BackColor = System.Drawing.SystemColors.ActiveBorder
        Me.BtnSelectfolder.Location = New System.Drawing.Point(21, 57)
        Me.BtnSelectfolder.Name = "BtnSelectfolder"
        Me.BtnSelectfolder.Size = New System.Drawing.Size(197, 23)
        Me.BtnSelectfolder.TabIndex = 0
        Me.BtnSelectfolder.Text = "フォルダ選択"
        Me.BtnSelectfolder.UseVisualStyleBackColor = False
        '
        'txtSelectedFolder
        '
        Me.txtSelectedFolder.Location = New System.Drawing.Point(118, 85)
        Me.txtSelectedFolder.Name = "txtSelectedFolder"
        Me.txtSelectedFolder.ReadOnly = True
        Me.txtSelectedFolder.Size = New System.Drawing.Size(438, 19)
        Me.txtSelectedFolder.TabIndex = 20
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(21, 88)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(98, 12)
        Me.Label4.TabIndex = 1
        Me.Label4.Text = "指定されたフォルダ："
        '
        'BtnSelectfolder2
        '
        Me.BtnSelectfolder2.BackColor = System.Drawing.SystemColors.ActiveBorder
        Me.BtnSelectfolder2.Location = New System.Drawing.Point(21, 168)
        Me.BtnSelectfolder2.Name = "BtnSelectfolder2"
        Me.BtnSelectfolder2.Size = New System.Drawing.Size(197, 23)
        Me.BtnSelectfolder2.TabIndex = 19
        Me.BtnSelectfolder2.Text = "フォルダ選択"
        Me.BtnSelectfolder2.UseVisualStyleBackColor = False
        '
        'BtnRestore
        '
        Me.BtnRestore.BackColor = System.Drawing.SystemColors.ActiveBorder
        Me.BtnRestore.Location = New System.Drawing.Point(25, 262)
        Me.BtnRestore.Name = "BtnRestore"
        Me.BtnRestore.Size = New System.Drawing.Size(197, 23)
        Me.BtnRestore.TabIndex = 3
        Me.BtnRestore.Text = "リストア開始"
        Me.BtnRestore.UseVisualStyleBackColor = False
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label16.Location = New System.Drawing.Point(22, 227)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(428, 16)
        Me.Label16.TabIndex = 18
        Me.Label16.Text = "３．リストアを開始する場合は、[リストア開始]を押してください。"
        '
        'PBRestore
        '
        Me.PBRestore.Location = New System.Drawing.Point(25, 299)
        Me.PBRestore.Name = "PBRestore"
        Me.PBRestore.Size = New System.Drawing.Size(531, 23)
        Me.PBRestore.Step = 1
        Me.PBRestore.TabIndex = 4
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Location = New System.Drawing.Point(21, 202)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(98, 12)
        Me.Label17.TabIndex = 13
        Me.Label17.Text = "指定されたフォルダ："
        '
        'BtnCancel2
        '
        Me.BtnCancel2.BackColor = System.Drawing.SystemColors.ActiveBorder
        Me.BtnCancel2.Location = New System.Drawing.Point(185, 333)
        Me.BtnCancel2.Name = "BtnCancel2"
        Me.BtnCancel2.Size = New System.Drawing.Size(197, 23)
        Me.BtnCancel2.TabIndex = 5
        Me.BtnCancel2.Text = "キャンセル"
        Me.BtnCancel2.UseVisualStyleBackColor = False
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Location = New System.Drawing.Point(23, 138)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(397, 12)
        Me.Label15.TabIndex = 12
        Me.Label15.Text = "※通常は、C:\GARRIBEX\SybeRioを指定してください。"
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label14.Location = New System.Drawing.Point(22, 120)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(232, 16)
        Me.Label14.TabIndex = 11
        Me.Label14.Text = "２．リストア先を指定してください。"
        '
        'TabPage4
        '
        Me.TabPage4.BackColor = System.Drawing.Color.BurlyWood
        Me.TabPage4.Controls.Add(Me.Panel3)
        Me.TabPage4.Location = New System.Drawing.Point(4, 22)
        Me.TabPage4.Margin = New System.Windows.Forms.Padding(0)
        Me.TabPage4.Name = "TabPage4"
        Me.TabPage4.Size = New System.Drawing.Size(691, 468)
        Me.TabPage4.TabIndex = 3
        Me.TabPage4.Text = "データバックアップ"
        Me.TabPage4.UseVisualStyleBackColor = True
        '
        'Panel3
        '
        Me.Panel3.Controls.Add(Me.Label40)
        Me.Panel3.Controls.Add(Me.Label39)
        Me.Panel3.Controls.Add(Me.Label6)
        Me.Panel3.Controls.Add(Me.txtSaveLogoFolder)
        Me.Panel3.Controls.Add(Me.BtnBackUp)
        Me.Panel3.Controls.Add(Me.txtSaveFolder)
        Me.Panel3.Controls.Add(Me.PBBackUP)
        Me.Panel3.Controls.Add(Me.txtSaveDist)
        Me.Panel3.Controls.Add(Me.Label2)
        Me.Panel3.Controls.Add(Me.Label13)
        Me.Panel3.Controls.Add(Me.BtnFileBackUp)
        Me.Panel3.Controls.Add(Me.Label9)
        Me.Panel3.Controls.Add(Me.BtnSaveDBData)
        Me.Panel3.Controls.Add(Me.Label10)
        Me.Panel3.Controls.Add(Me.Label5)
        Me.Panel3.Controls.Add(Me.Label11)
        Me.Panel3.Controls.Add(Me.Label7)
        Me.Panel3.Controls.Add(Me.BtnLogoBuckUp)
        Me.Panel3.Controls.Add(Me.Label8)
        Me.Panel3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel3.Location = New System.Drawing.Point(0, 0)
        Me.Panel3.Margin = New System.Windows.Forms.Padding(0)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(691, 468)
        Me.Panel3.TabIndex = 21
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label6.Location = New System.Drawing.Point(22, 18)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(257, 16)
        Me.Label6.TabIndex = 9
        Me.Label6.Text = "１．バックアップ先を指定してください。"
        '
        'txtSaveLogoFolder
        '
        Me.txtSaveLogoFolder.Location = New System.Drawing.Point(135, 303)
        Me.txtSaveLogoFolder.Name = "txtSaveLogoFolder"
        Me.txtSaveLogoFolder.ReadOnly = True
        Me.txtSaveLogoFolder.Size = New System.Drawing.Size(414, 19)
        Me.txtSaveLogoFolder.TabIndex = 20
        '
        'BtnBackUp
        '
        Me.BtnBackUp.BackColor = System.Drawing.SystemColors.ActiveBorder
        Me.BtnBackUp.Location = New System.Drawing.Point(22, 368)
        Me.BtnBackUp.Name = "BtnBackUp"
        Me.BtnBackUp.Size = New System.Drawing.Size(179, 23)
        Me.BtnBackUp.TabIndex = 0
        Me.BtnBackUp.Text = "バックアップ開始"
        Me.BtnBackUp.UseVisualStyleBackColor = False
        '
        'txtSaveFolder
        '
        Me.txtSaveFolder.Location = New System.Drawing.Point(139, 189)
        Me.txtSaveFolder.Name = "txtSaveFolder"
        Me.txtSaveFolder.ReadOnly = True
        Me.txtSaveFolder.Size = New System.Drawing.Size(414, 19)
        Me.txtSaveFolder.TabIndex = 19
        '
        'PBBackUP
        '
        Me.PBBackUP.Location = New System.Drawing.Point(22, 406)
        Me.PBBackUP.Name = "PBBackUP"
        Me.PBBackUP.Size = New System.Drawing.Size(531, 23)
        Me.PBBackUP.TabIndex = 1
        '
        'txtSaveDist
        '
        Me.txtSaveDist.Location = New System.Drawing.Point(92, 76)
        Me.txtSaveDist.Name = "txtSaveDist"
        Me.txtSaveDist.ReadOnly = True
        Me.txtSaveDist.Size = New System.Drawing.Size(461, 19)
        Me.txtSaveDist.TabIndex = 18
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(22, 79)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(73, 12)
        Me.Label2.TabIndex = 2
        Me.Label2.Text = "バックアップ先："
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label13.Location = New System.Drawing.Point(19, 337)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(478, 16)
        Me.Label13.TabIndex = 17
        Me.Label13.Text = "４．バックアップを開始する場合は、[バックアップ開始]を押してください。"
        '
        'BtnFileBackUp
        '
        Me.BtnFileBackUp.BackColor = System.Drawing.SystemColors.ActiveBorder
        Me.BtnFileBackUp.Location = New System.Drawing.Point(22, 159)
        Me.BtnFileBackUp.Name = "BtnFileBackUp"
        Me.BtnFileBackUp.Size = New System.Drawing.Size(197, 23)
        Me.BtnFileBackUp.TabIndex = 5
        Me.BtnFileBackUp.Text = "バックアップする工事関連フォルダ指定"
        Me.BtnFileBackUp.UseVisualStyleBackColor = False
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(44, 242)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(465, 12)
        Me.Label9.TabIndex = 16
        Me.Label9.Text = "※通常は、C:\GARRIBEX\SybeRio\MyCompanyを指定してください。"
        '
        'BtnSaveDBData
        '
        Me.BtnSaveDBData.BackColor = System.Drawing.SystemColors.ActiveBorder
        Me.BtnSaveDBData.Location = New System.Drawing.Point(22, 45)
        Me.BtnSaveDBData.Name = "BtnSaveDBData"
        Me.BtnSaveDBData.Size = New System.Drawing.Size(179, 23)
        Me.BtnSaveDBData.TabIndex = 6
        Me.BtnSaveDBData.Text = "バックアップ先指定"
        Me.BtnSaveDBData.UseVisualStyleBackColor = False
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label10.Location = New System.Drawing.Point(19, 224)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(379, 16)
        Me.Label10.TabIndex = 15
        Me.Label10.Text = "３．バックアップする会社ロゴフォルダを指定してください。"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(22, 192)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(118, 12)
        Me.Label5.TabIndex = 8
        Me.Label5.Text = "工事関連フォルダ指定："
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(23, 306)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(112, 12)
        Me.Label11.TabIndex = 14
        Me.Label11.Text = "会社ロゴフォルダ指定："
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label7.Location = New System.Drawing.Point(22, 110)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(387, 16)
        Me.Label7.TabIndex = 10
        Me.Label7.Text = "２．バックアップする工事関連フォルダを指定してください。"
        '
        'BtnLogoBuckUp
        '
        Me.BtnLogoBuckUp.BackColor = System.Drawing.SystemColors.ActiveBorder
        Me.BtnLogoBuckUp.Location = New System.Drawing.Point(22, 273)
        Me.BtnLogoBuckUp.Name = "BtnLogoBuckUp"
        Me.BtnLogoBuckUp.Size = New System.Drawing.Size(197, 23)
        Me.BtnLogoBuckUp.TabIndex = 12
        Me.BtnLogoBuckUp.Text = "バックアップする会社ロゴフォルダ指定"
        Me.BtnLogoBuckUp.UseVisualStyleBackColor = False
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(44, 128)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(461, 12)
        Me.Label8.TabIndex = 11
        Me.Label8.Text = "※通常は、C:\GARRIBEX\SybeRio\DOC_FILESを指定してください。"
        '
        'TabPage1
        '
        Me.TabPage1.BackColor = System.Drawing.Color.BurlyWood
        Me.TabPage1.Controls.Add(Me.Panel1)
        Me.TabPage1.Location = New System.Drawing.Point(4, 22)
        Me.TabPage1.Margin = New System.Windows.Forms.Padding(0)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Size = New System.Drawing.Size(691, 468)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "旧システムからデータ移行"
        Me.TabPage1.UseVisualStyleBackColor = True
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.BurlyWood
        Me.Panel1.Controls.Add(Me.Label19)
        Me.Panel1.Controls.Add(Me.Label27)
        Me.Panel1.Controls.Add(Me.BtnSelectFile)
        Me.Panel1.Controls.Add(Me.Label20)
        Me.Panel1.Controls.Add(Me.Label1)
        Me.Panel1.Controls.Add(Me.txtSelectMdb)
        Me.Panel1.Controls.Add(Me.BtnDataTransfer)
        Me.Panel1.Controls.Add(Me.Label3)
        Me.Panel1.Controls.Add(Me.PbFromOld)
        Me.Panel1.Controls.Add(Me.BtnCancel)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel1.Location = New System.Drawing.Point(0, 0)
        Me.Panel1.Margin = New System.Windows.Forms.Padding(0)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(691, 468)
        Me.Panel1.TabIndex = 14
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label19.Location = New System.Drawing.Point(22, 17)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(388, 16)
        Me.Label19.TabIndex = 10
        Me.Label19.Text = "１．旧システムのデータファイル(.mdb)を指定してください。"
        '
        'Label27
        '
        Me.Label27.AutoSize = True
        Me.Label27.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label27.ForeColor = System.Drawing.Color.Firebrick
        Me.Label27.Location = New System.Drawing.Point(48, 48)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(410, 36)
        Me.Label27.TabIndex = 13
        Me.Label27.Text = "旧システムからのデータ移行は「顧客DBVer2.01」からのみ可能です。" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Ver2.01以前のバージョンをお使いの方は、Ver2.01にバージョンアップをするか、" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "CSVファイルからデータのインポートをしてください。"
        '
        'BtnSelectFile
        '
        Me.BtnSelectFile.BackColor = System.Drawing.SystemColors.ActiveBorder
        Me.BtnSelectFile.Location = New System.Drawing.Point(25, 102)
        Me.BtnSelectFile.Name = "BtnSelectFile"
        Me.BtnSelectFile.Size = New System.Drawing.Size(179, 23)
        Me.BtnSelectFile.TabIndex = 0
        Me.BtnSelectFile.Text = "ファイル選択"
        Me.BtnSelectFile.UseVisualStyleBackColor = False
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label20.Location = New System.Drawing.Point(24, 194)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(411, 16)
        Me.Label20.TabIndex = 12
        Me.Label20.Text = "２．[移行を開始]ボタンを押してください。移行が始まります。"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(-130, 133)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(91, 12)
        Me.Label1.TabIndex = 1
        Me.Label1.Text = "選択されたファイル"
        '
        'txtSelectMdb
        '
        Me.txtSelectMdb.Location = New System.Drawing.Point(27, 149)
        Me.txtSelectMdb.Name = "txtSelectMdb"
        Me.txtSelectMdb.ReadOnly = True
        Me.txtSelectMdb.Size = New System.Drawing.Size(535, 19)
        Me.txtSelectMdb.TabIndex = 11
        '
        'BtnDataTransfer
        '
        Me.BtnDataTransfer.BackColor = System.Drawing.SystemColors.ActiveBorder
        Me.BtnDataTransfer.Location = New System.Drawing.Point(27, 227)
        Me.BtnDataTransfer.Name = "BtnDataTransfer"
        Me.BtnDataTransfer.Size = New System.Drawing.Size(179, 23)
        Me.BtnDataTransfer.TabIndex = 3
        Me.BtnDataTransfer.Text = "移行を開始"
        Me.BtnDataTransfer.UseVisualStyleBackColor = False
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(-46, 322)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(0, 12)
        Me.Label3.TabIndex = 4
        '
        'PbFromOld
        '
        Me.PbFromOld.Location = New System.Drawing.Point(29, 280)
        Me.PbFromOld.Name = "PbFromOld"
        Me.PbFromOld.Size = New System.Drawing.Size(535, 23)
        Me.PbFromOld.TabIndex = 6
        '
        'BtnCancel
        '
        Me.BtnCancel.BackColor = System.Drawing.SystemColors.ActiveBorder
        Me.BtnCancel.Location = New System.Drawing.Point(205, 325)
        Me.BtnCancel.Name = "BtnCancel"
        Me.BtnCancel.Size = New System.Drawing.Size(179, 23)
        Me.BtnCancel.TabIndex = 5
        Me.BtnCancel.Text = "キャンセル"
        Me.BtnCancel.UseVisualStyleBackColor = False
        '
        'TabControl1
        '
        Me.TabControl1.Controls.Add(Me.TabPage1)
        Me.TabControl1.Controls.Add(Me.TabPage6)
        Me.TabControl1.Controls.Add(Me.TabPage4)
        Me.TabControl1.Controls.Add(Me.TabPage2)
        Me.TabControl1.Controls.Add(Me.TabPage3)
        Me.TabControl1.Controls.Add(Me.TabPage_ExportAll)
        Me.TabControl1.Controls.Add(Me.TabPage5)
        Me.TabControl1.Location = New System.Drawing.Point(8, 12)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(699, 494)
        Me.TabControl1.TabIndex = 0
        '
        'TabPage6
        '
        Me.TabPage6.BackColor = System.Drawing.Color.BurlyWood
        Me.TabPage6.Controls.Add(Me.Panel2)
        Me.TabPage6.Location = New System.Drawing.Point(4, 22)
        Me.TabPage6.Margin = New System.Windows.Forms.Padding(0)
        Me.TabPage6.Name = "TabPage6"
        Me.TabPage6.Size = New System.Drawing.Size(691, 468)
        Me.TabPage6.TabIndex = 5
        Me.TabPage6.Text = "初期化"
        Me.TabPage6.UseVisualStyleBackColor = True
        '
        'Panel2
        '
        Me.Panel2.Controls.Add(Me.GroupBox1)
        Me.Panel2.Controls.Add(Me.GroupBox2)
        Me.Panel2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel2.Location = New System.Drawing.Point(0, 0)
        Me.Panel2.Margin = New System.Windows.Forms.Padding(0)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(691, 468)
        Me.Panel2.TabIndex = 2
        '
        'GroupBox1
        '
        Me.GroupBox1.BackColor = System.Drawing.Color.Tan
        Me.GroupBox1.Controls.Add(Me.PrgInit)
        Me.GroupBox1.Controls.Add(Me.BtnInit)
        Me.GroupBox1.Controls.Add(Me.Label25)
        Me.GroupBox1.Location = New System.Drawing.Point(46, 45)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(493, 177)
        Me.GroupBox1.TabIndex = 0
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "データの初期化"
        '
        'PrgInit
        '
        Me.PrgInit.Location = New System.Drawing.Point(29, 128)
        Me.PrgInit.Maximum = 260
        Me.PrgInit.Name = "PrgInit"
        Me.PrgInit.Size = New System.Drawing.Size(444, 23)
        Me.PrgInit.TabIndex = 2
        '
        'BtnInit
        '
        Me.BtnInit.BackColor = System.Drawing.SystemColors.ActiveBorder
        Me.BtnInit.Location = New System.Drawing.Point(129, 64)
        Me.BtnInit.Name = "BtnInit"
        Me.BtnInit.Size = New System.Drawing.Size(232, 39)
        Me.BtnInit.TabIndex = 1
        Me.BtnInit.Text = "データを初期化する"
        Me.BtnInit.UseVisualStyleBackColor = False
        '
        'Label25
        '
        Me.Label25.AutoSize = True
        Me.Label25.Location = New System.Drawing.Point(27, 28)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(425, 12)
        Me.Label25.TabIndex = 0
        Me.Label25.Text = "[データを初期化する]ボタンをクリックすると、データをインストール直後に戻すことができます。"
        '
        'GroupBox2
        '
        Me.GroupBox2.BackColor = System.Drawing.Color.Tan
        Me.GroupBox2.Controls.Add(Me.PrgDelJarnal)
        Me.GroupBox2.Controls.Add(Me.BtnDelJarnal)
        Me.GroupBox2.Controls.Add(Me.Label26)
        Me.GroupBox2.Location = New System.Drawing.Point(46, 254)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(493, 168)
        Me.GroupBox2.TabIndex = 1
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "ジャーナルの削除"
        '
        'PrgDelJarnal
        '
        Me.PrgDelJarnal.Location = New System.Drawing.Point(29, 126)
        Me.PrgDelJarnal.Maximum = 2
        Me.PrgDelJarnal.Name = "PrgDelJarnal"
        Me.PrgDelJarnal.Size = New System.Drawing.Size(444, 23)
        Me.PrgDelJarnal.TabIndex = 2
        '
        'BtnDelJarnal
        '
        Me.BtnDelJarnal.BackColor = System.Drawing.SystemColors.ActiveBorder
        Me.BtnDelJarnal.Location = New System.Drawing.Point(129, 65)
        Me.BtnDelJarnal.Name = "BtnDelJarnal"
        Me.BtnDelJarnal.Size = New System.Drawing.Size(232, 39)
        Me.BtnDelJarnal.TabIndex = 1
        Me.BtnDelJarnal.Text = "ジャーナルを削除する"
        Me.BtnDelJarnal.UseVisualStyleBackColor = False
        '
        'Label26
        '
        Me.Label26.AutoSize = True
        Me.Label26.Location = New System.Drawing.Point(29, 33)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(342, 12)
        Me.Label26.TabIndex = 0
        Me.Label26.Text = "[ジャーナルを削除する]ボタンをクリックすると、ジャーナルが削除されます。"
        '
        'TabPage_ExportAll
        '
        Me.TabPage_ExportAll.BackColor = System.Drawing.Color.BurlyWood
        Me.TabPage_ExportAll.Controls.Add(Me.Panel6)
        Me.TabPage_ExportAll.Location = New System.Drawing.Point(4, 22)
        Me.TabPage_ExportAll.Margin = New System.Windows.Forms.Padding(0)
        Me.TabPage_ExportAll.Name = "TabPage_ExportAll"
        Me.TabPage_ExportAll.Size = New System.Drawing.Size(691, 468)
        Me.TabPage_ExportAll.TabIndex = 6
        Me.TabPage_ExportAll.Text = "CSVファイルへエクスポート"
        Me.TabPage_ExportAll.UseVisualStyleBackColor = True
        '
        'Panel6
        '
        Me.Panel6.Controls.Add(Me.grp_csv_output_1)
        Me.Panel6.Controls.Add(Me.pb_all_export)
        Me.Panel6.Controls.Add(Me.Label28)
        Me.Panel6.Controls.Add(Me.btn_csv_output)
        Me.Panel6.Controls.Add(Me.Label29)
        Me.Panel6.Controls.Add(Me.Label32)
        Me.Panel6.Controls.Add(Me.Label30)
        Me.Panel6.Controls.Add(Me.grp_csv_output_3)
        Me.Panel6.Controls.Add(Me.btn_set_out_path)
        Me.Panel6.Controls.Add(Me.grp_csv_output_2)
        Me.Panel6.Controls.Add(Me.txt_csv_output_path)
        Me.Panel6.Controls.Add(Me.Label31)
        Me.Panel6.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel6.Location = New System.Drawing.Point(0, 0)
        Me.Panel6.Margin = New System.Windows.Forms.Padding(0)
        Me.Panel6.Name = "Panel6"
        Me.Panel6.Size = New System.Drawing.Size(691, 468)
        Me.Panel6.TabIndex = 31
        '
        'grp_csv_output_1
        '
        Me.grp_csv_output_1.Controls.Add(Me.chk_tbl_diagnosis)
        Me.grp_csv_output_1.Controls.Add(Me.chk_tbl_customer_history)
        Me.grp_csv_output_1.Controls.Add(Me.chk_tbl_introducer)
        Me.grp_csv_output_1.Controls.Add(Me.chk_tbl_customer_pet)
        Me.grp_csv_output_1.Controls.Add(Me.chk_tbl_customer_family)
        Me.grp_csv_output_1.Controls.Add(Me.chk_tbl_job)
        Me.grp_csv_output_1.Controls.Add(Me.btn_unselect_all_1)
        Me.grp_csv_output_1.Controls.Add(Me.btn_select_all_1)
        Me.grp_csv_output_1.Controls.Add(Me.chk_cus_house)
        Me.grp_csv_output_1.Location = New System.Drawing.Point(15, 140)
        Me.grp_csv_output_1.Name = "grp_csv_output_1"
        Me.grp_csv_output_1.Size = New System.Drawing.Size(215, 264)
        Me.grp_csv_output_1.TabIndex = 23
        Me.grp_csv_output_1.TabStop = False
        Me.grp_csv_output_1.Text = "顧客情報"
        '
        'chk_tbl_diagnosis
        '
        Me.chk_tbl_diagnosis.AutoSize = True
        Me.chk_tbl_diagnosis.Location = New System.Drawing.Point(20, 189)
        Me.chk_tbl_diagnosis.Name = "chk_tbl_diagnosis"
        Me.chk_tbl_diagnosis.Size = New System.Drawing.Size(72, 16)
        Me.chk_tbl_diagnosis.TabIndex = 31
        Me.chk_tbl_diagnosis.Text = "診断情報"
        Me.chk_tbl_diagnosis.UseVisualStyleBackColor = True
        '
        'chk_tbl_customer_history
        '
        Me.chk_tbl_customer_history.AutoSize = True
        Me.chk_tbl_customer_history.Location = New System.Drawing.Point(20, 167)
        Me.chk_tbl_customer_history.Name = "chk_tbl_customer_history"
        Me.chk_tbl_customer_history.Size = New System.Drawing.Size(72, 16)
        Me.chk_tbl_customer_history.TabIndex = 30
        Me.chk_tbl_customer_history.Text = "履歴情報"
        Me.chk_tbl_customer_history.UseVisualStyleBackColor = True
        '
        'chk_tbl_introducer
        '
        Me.chk_tbl_introducer.AutoSize = True
        Me.chk_tbl_introducer.Location = New System.Drawing.Point(20, 145)
        Me.chk_tbl_introducer.Name = "chk_tbl_introducer"
        Me.chk_tbl_introducer.Size = New System.Drawing.Size(84, 16)
        Me.chk_tbl_introducer.TabIndex = 29
        Me.chk_tbl_introducer.Text = "紹介者情報"
        Me.chk_tbl_introducer.UseVisualStyleBackColor = True
        '
        'chk_tbl_customer_pet
        '
        Me.chk_tbl_customer_pet.AutoSize = True
        Me.chk_tbl_customer_pet.Location = New System.Drawing.Point(20, 123)
        Me.chk_tbl_customer_pet.Name = "chk_tbl_customer_pet"
        Me.chk_tbl_customer_pet.Size = New System.Drawing.Size(73, 16)
        Me.chk_tbl_customer_pet.TabIndex = 28
        Me.chk_tbl_customer_pet.Text = "ペット情報"
        Me.chk_tbl_customer_pet.UseVisualStyleBackColor = True
        '
        'chk_tbl_customer_family
        '
        Me.chk_tbl_customer_family.AutoSize = True
        Me.chk_tbl_customer_family.Location = New System.Drawing.Point(20, 101)
        Me.chk_tbl_customer_family.Name = "chk_tbl_customer_family"
        Me.chk_tbl_customer_family.Size = New System.Drawing.Size(72, 16)
        Me.chk_tbl_customer_family.TabIndex = 27
        Me.chk_tbl_customer_family.Text = "家族情報"
        Me.chk_tbl_customer_family.UseVisualStyleBackColor = True
        '
        'chk_tbl_job
        '
        Me.chk_tbl_job.AutoSize = True
        Me.chk_tbl_job.Location = New System.Drawing.Point(20, 79)
        Me.chk_tbl_job.Name = "chk_tbl_job"
        Me.chk_tbl_job.Size = New System.Drawing.Size(108, 16)
        Me.chk_tbl_job.TabIndex = 26
        Me.chk_tbl_job.Text = "顧客勤務先情報"
        Me.chk_tbl_job.UseVisualStyleBackColor = True
        '
        'btn_unselect_all_1
        '
        Me.btn_unselect_all_1.BackColor = System.Drawing.SystemColors.ActiveBorder
        Me.btn_unselect_all_1.Location = New System.Drawing.Point(116, 18)
        Me.btn_unselect_all_1.Name = "btn_unselect_all_1"
        Me.btn_unselect_all_1.Size = New System.Drawing.Size(80, 24)
        Me.btn_unselect_all_1.TabIndex = 25
        Me.btn_unselect_all_1.Text = "全解除"
        Me.btn_unselect_all_1.UseVisualStyleBackColor = False
        '
        'btn_select_all_1
        '
        Me.btn_select_all_1.BackColor = System.Drawing.SystemColors.ActiveBorder
        Me.btn_select_all_1.Location = New System.Drawing.Point(20, 18)
        Me.btn_select_all_1.Name = "btn_select_all_1"
        Me.btn_select_all_1.Size = New System.Drawing.Size(80, 24)
        Me.btn_select_all_1.TabIndex = 24
        Me.btn_select_all_1.Text = "全選択"
        Me.btn_select_all_1.UseVisualStyleBackColor = False
        '
        'chk_cus_house
        '
        Me.chk_cus_house.AutoSize = True
        Me.chk_cus_house.Location = New System.Drawing.Point(20, 57)
        Me.chk_cus_house.Name = "chk_cus_house"
        Me.chk_cus_house.Size = New System.Drawing.Size(104, 16)
        Me.chk_cus_house.TabIndex = 24
        Me.chk_cus_house.Text = "顧客と物件情報"
        Me.chk_cus_house.UseVisualStyleBackColor = True
        '
        'pb_all_export
        '
        Me.pb_all_export.Location = New System.Drawing.Point(15, 437)
        Me.pb_all_export.Name = "pb_all_export"
        Me.pb_all_export.Size = New System.Drawing.Size(510, 23)
        Me.pb_all_export.TabIndex = 30
        '
        'Label28
        '
        Me.Label28.AutoSize = True
        Me.Label28.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label28.Location = New System.Drawing.Point(12, 5)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(269, 16)
        Me.Label28.TabIndex = 11
        Me.Label28.Text = "１．出力先フォルダを指定してください。"
        '
        'btn_csv_output
        '
        Me.btn_csv_output.BackColor = System.Drawing.SystemColors.ActiveBorder
        Me.btn_csv_output.Location = New System.Drawing.Point(534, 437)
        Me.btn_csv_output.Name = "btn_csv_output"
        Me.btn_csv_output.Size = New System.Drawing.Size(137, 23)
        Me.btn_csv_output.TabIndex = 29
        Me.btn_csv_output.Text = "出力"
        Me.btn_csv_output.UseVisualStyleBackColor = False
        '
        'Label29
        '
        Me.Label29.AutoSize = True
        Me.Label29.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label29.ForeColor = System.Drawing.Color.Firebrick
        Me.Label29.Location = New System.Drawing.Point(36, 30)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(545, 24)
        Me.Label29.TabIndex = 14
        Me.Label29.Text = "指定したフォルダの下に日付（ＹＹＹＹＭＭＤＤ）のフォルダが作成され、そのフォルダにファイルを出力します。" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "また、同じファイル名は、上書きされます。"
        '
        'Label32
        '
        Me.Label32.AutoSize = True
        Me.Label32.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label32.Location = New System.Drawing.Point(12, 411)
        Me.Label32.Name = "Label32"
        Me.Label32.Size = New System.Drawing.Size(366, 16)
        Me.Label32.TabIndex = 28
        Me.Label32.Text = "３．出力を開始する場合は、[出力]を押してください。"
        '
        'Label30
        '
        Me.Label30.AutoSize = True
        Me.Label30.Location = New System.Drawing.Point(36, 96)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(82, 12)
        Me.Label30.TabIndex = 19
        Me.Label30.Text = "出力先フォルダ："
        '
        'grp_csv_output_3
        '
        Me.grp_csv_output_3.Controls.Add(Me.chk_tbl_mst_persons_target)
        Me.grp_csv_output_3.Controls.Add(Me.chk_tbl_mst_product)
        Me.grp_csv_output_3.Controls.Add(Me.chk_tbl_mst_rank)
        Me.grp_csv_output_3.Controls.Add(Me.chk_tbl_mst_person)
        Me.grp_csv_output_3.Controls.Add(Me.chk_tbl_mst_subcontractor)
        Me.grp_csv_output_3.Controls.Add(Me.chk_tbl_mst_group)
        Me.grp_csv_output_3.Controls.Add(Me.chk_tbl_mst_company)
        Me.grp_csv_output_3.Controls.Add(Me.chk_tbl_mst_user)
        Me.grp_csv_output_3.Controls.Add(Me.btn_unselect_all_3)
        Me.grp_csv_output_3.Controls.Add(Me.btn_select_all_3)
        Me.grp_csv_output_3.Controls.Add(Me.chk_tbl_name)
        Me.grp_csv_output_3.Location = New System.Drawing.Point(455, 140)
        Me.grp_csv_output_3.Name = "grp_csv_output_3"
        Me.grp_csv_output_3.Size = New System.Drawing.Size(215, 264)
        Me.grp_csv_output_3.TabIndex = 27
        Me.grp_csv_output_3.TabStop = False
        Me.grp_csv_output_3.Text = "システム情報"
        '
        'chk_tbl_mst_persons_target
        '
        Me.chk_tbl_mst_persons_target.AutoSize = True
        Me.chk_tbl_mst_persons_target.Location = New System.Drawing.Point(22, 233)
        Me.chk_tbl_mst_persons_target.Name = "chk_tbl_mst_persons_target"
        Me.chk_tbl_mst_persons_target.Size = New System.Drawing.Size(110, 16)
        Me.chk_tbl_mst_persons_target.TabIndex = 33
        Me.chk_tbl_mst_persons_target.Text = "担当者目標マスタ"
        Me.chk_tbl_mst_persons_target.UseVisualStyleBackColor = True
        '
        'chk_tbl_mst_product
        '
        Me.chk_tbl_mst_product.AutoSize = True
        Me.chk_tbl_mst_product.Location = New System.Drawing.Point(22, 211)
        Me.chk_tbl_mst_product.Name = "chk_tbl_mst_product"
        Me.chk_tbl_mst_product.Size = New System.Drawing.Size(98, 16)
        Me.chk_tbl_mst_product.TabIndex = 32
        Me.chk_tbl_mst_product.Text = "商品情報マスタ"
        Me.chk_tbl_mst_product.UseVisualStyleBackColor = True
        '
        'chk_tbl_mst_rank
        '
        Me.chk_tbl_mst_rank.AutoSize = True
        Me.chk_tbl_mst_rank.Location = New System.Drawing.Point(22, 189)
        Me.chk_tbl_mst_rank.Name = "chk_tbl_mst_rank"
        Me.chk_tbl_mst_rank.Size = New System.Drawing.Size(75, 16)
        Me.chk_tbl_mst_rank.TabIndex = 31
        Me.chk_tbl_mst_rank.Text = "ランクマスタ"
        Me.chk_tbl_mst_rank.UseVisualStyleBackColor = True
        '
        'chk_tbl_mst_person
        '
        Me.chk_tbl_mst_person.AutoSize = True
        Me.chk_tbl_mst_person.Location = New System.Drawing.Point(22, 167)
        Me.chk_tbl_mst_person.Name = "chk_tbl_mst_person"
        Me.chk_tbl_mst_person.Size = New System.Drawing.Size(86, 16)
        Me.chk_tbl_mst_person.TabIndex = 30
        Me.chk_tbl_mst_person.Text = "担当者マスタ"
        Me.chk_tbl_mst_person.UseVisualStyleBackColor = True
        '
        'chk_tbl_mst_subcontractor
        '
        Me.chk_tbl_mst_subcontractor.AutoSize = True
        Me.chk_tbl_mst_subcontractor.Location = New System.Drawing.Point(22, 145)
        Me.chk_tbl_mst_subcontractor.Name = "chk_tbl_mst_subcontractor"
        Me.chk_tbl_mst_subcontractor.Size = New System.Drawing.Size(98, 16)
        Me.chk_tbl_mst_subcontractor.TabIndex = 29
        Me.chk_tbl_mst_subcontractor.Text = "協力業者マスタ"
        Me.chk_tbl_mst_subcontractor.UseVisualStyleBackColor = True
        '
        'chk_tbl_mst_group
        '
        Me.chk_tbl_mst_group.AutoSize = True
        Me.chk_tbl_mst_group.Location = New System.Drawing.Point(22, 123)
        Me.chk_tbl_mst_group.Name = "chk_tbl_mst_group"
        Me.chk_tbl_mst_group.Size = New System.Drawing.Size(88, 16)
        Me.chk_tbl_mst_group.TabIndex = 28
        Me.chk_tbl_mst_group.Text = "グループマスタ"
        Me.chk_tbl_mst_group.UseVisualStyleBackColor = True
        '
        'chk_tbl_mst_company
        '
        Me.chk_tbl_mst_company.AutoSize = True
        Me.chk_tbl_mst_company.Location = New System.Drawing.Point(22, 101)
        Me.chk_tbl_mst_company.Name = "chk_tbl_mst_company"
        Me.chk_tbl_mst_company.Size = New System.Drawing.Size(74, 16)
        Me.chk_tbl_mst_company.TabIndex = 27
        Me.chk_tbl_mst_company.Text = "自社マスタ"
        Me.chk_tbl_mst_company.UseVisualStyleBackColor = True
        '
        'chk_tbl_mst_user
        '
        Me.chk_tbl_mst_user.AutoSize = True
        Me.chk_tbl_mst_user.Location = New System.Drawing.Point(22, 79)
        Me.chk_tbl_mst_user.Name = "chk_tbl_mst_user"
        Me.chk_tbl_mst_user.Size = New System.Drawing.Size(80, 16)
        Me.chk_tbl_mst_user.TabIndex = 26
        Me.chk_tbl_mst_user.Text = "ユーザマスタ"
        Me.chk_tbl_mst_user.UseVisualStyleBackColor = True
        '
        'btn_unselect_all_3
        '
        Me.btn_unselect_all_3.BackColor = System.Drawing.SystemColors.ActiveBorder
        Me.btn_unselect_all_3.Location = New System.Drawing.Point(116, 18)
        Me.btn_unselect_all_3.Name = "btn_unselect_all_3"
        Me.btn_unselect_all_3.Size = New System.Drawing.Size(80, 24)
        Me.btn_unselect_all_3.TabIndex = 25
        Me.btn_unselect_all_3.Text = "全解除"
        Me.btn_unselect_all_3.UseVisualStyleBackColor = False
        '
        'btn_select_all_3
        '
        Me.btn_select_all_3.BackColor = System.Drawing.SystemColors.ActiveBorder
        Me.btn_select_all_3.Location = New System.Drawing.Point(20, 18)
        Me.btn_select_all_3.Name = "btn_select_all_3"
        Me.btn_select_all_3.Size = New System.Drawing.Size(80, 24)
        Me.btn_select_all_3.TabIndex = 24
        Me.btn_select_all_3.Text = "全選択"
        Me.btn_select_all_3.UseVisualStyleBackColor = False
        '
        'chk_tbl_name
        '
        Me.chk_tbl_name.AutoSize = True
        Me.chk_tbl_name.Location = New System.Drawing.Point(22, 57)
        Me.chk_tbl_name.Name = "chk_tbl_name"
        Me.chk_tbl_name.Size = New System.Drawing.Size(74, 16)
        Me.chk_tbl_name.TabIndex = 24
        Me.chk_tbl_name.Text = "名称マスタ"
        Me.chk_tbl_name.UseVisualStyleBackColor = True
        '
        'btn_set_out_path
        '
        Me.btn_set_out_path.BackColor = System.Drawing.SystemColors.ActiveBorder
        Me.btn_set_out_path.Location = New System.Drawing.Point(36, 62)
        Me.btn_set_out_path.Name = "btn_set_out_path"
        Me.btn_set_out_path.Size = New System.Drawing.Size(179, 23)
        Me.btn_set_out_path.TabIndex = 20
        Me.btn_set_out_path.Text = "出力先指定"
        Me.btn_set_out_path.UseVisualStyleBackColor = False
        '
        'grp_csv_output_2
        '
        Me.grp_csv_output_2.Controls.Add(Me.chk_tbl_memo)
        Me.grp_csv_output_2.Controls.Add(Me.chk_tbl_subcontractor)
        Me.grp_csv_output_2.Controls.Add(Me.chk_tbl_appliance)
        Me.grp_csv_output_2.Controls.Add(Me.chk_tbl_file)
        Me.grp_csv_output_2.Controls.Add(Me.chk_tbl_business5)
        Me.grp_csv_output_2.Controls.Add(Me.chk_tbl_business4)
        Me.grp_csv_output_2.Controls.Add(Me.chk_tbl_business3)
        Me.grp_csv_output_2.Controls.Add(Me.chk_tbl_business2)
        Me.grp_csv_output_2.Controls.Add(Me.btn_unselect_all_2)
        Me.grp_csv_output_2.Controls.Add(Me.btn_select_all_2)
        Me.grp_csv_output_2.Controls.Add(Me.chk_tbl_business1)
        Me.grp_csv_output_2.Location = New System.Drawing.Point(235, 140)
        Me.grp_csv_output_2.Name = "grp_csv_output_2"
        Me.grp_csv_output_2.Size = New System.Drawing.Size(215, 264)
        Me.grp_csv_output_2.TabIndex = 26
        Me.grp_csv_output_2.TabStop = False
        Me.grp_csv_output_2.Text = "営業情報"
        '
        'chk_tbl_memo
        '
        Me.chk_tbl_memo.AutoSize = True
        Me.chk_tbl_memo.Location = New System.Drawing.Point(20, 233)
        Me.chk_tbl_memo.Name = "chk_tbl_memo"
        Me.chk_tbl_memo.Size = New System.Drawing.Size(89, 16)
        Me.chk_tbl_memo.TabIndex = 33
        Me.chk_tbl_memo.Text = "商談メモ情報"
        Me.chk_tbl_memo.UseVisualStyleBackColor = True
        '
        'chk_tbl_subcontractor
        '
        Me.chk_tbl_subcontractor.AutoSize = True
        Me.chk_tbl_subcontractor.Location = New System.Drawing.Point(20, 211)
        Me.chk_tbl_subcontractor.Name = "chk_tbl_subcontractor"
        Me.chk_tbl_subcontractor.Size = New System.Drawing.Size(96, 16)
        Me.chk_tbl_subcontractor.TabIndex = 32
        Me.chk_tbl_subcontractor.Text = "協力業者情報"
        Me.chk_tbl_subcontractor.UseVisualStyleBackColor = True
        '
        'chk_tbl_appliance
        '
        Me.chk_tbl_appliance.AutoSize = True
        Me.chk_tbl_appliance.Location = New System.Drawing.Point(20, 189)
        Me.chk_tbl_appliance.Name = "chk_tbl_appliance"
        Me.chk_tbl_appliance.Size = New System.Drawing.Size(72, 16)
        Me.chk_tbl_appliance.TabIndex = 31
        Me.chk_tbl_appliance.Text = "器具情報"
        Me.chk_tbl_appliance.UseVisualStyleBackColor = True
        '
        'chk_tbl_file
        '
        Me.chk_tbl_file.AutoSize = True
        Me.chk_tbl_file.Location = New System.Drawing.Point(20, 167)
        Me.chk_tbl_file.Name = "chk_tbl_file"
        Me.chk_tbl_file.Size = New System.Drawing.Size(106, 16)
        Me.chk_tbl_file.TabIndex = 30
        Me.chk_tbl_file.Text = "関連ファイル情報"
        Me.chk_tbl_file.UseVisualStyleBackColor = True
        '
        'chk_tbl_business5
        '
        Me.chk_tbl_business5.AutoSize = True
        Me.chk_tbl_business5.Location = New System.Drawing.Point(20, 145)
        Me.chk_tbl_business5.Name = "chk_tbl_business5"
        Me.chk_tbl_business5.Size = New System.Drawing.Size(102, 16)
        Me.chk_tbl_business5.TabIndex = 29
        Me.chk_tbl_business5.Text = "中止・延期情報"
        Me.chk_tbl_business5.UseVisualStyleBackColor = True
        '
        'chk_tbl_business4
        '
        Me.chk_tbl_business4.AutoSize = True
        Me.chk_tbl_business4.Location = New System.Drawing.Point(20, 123)
        Me.chk_tbl_business4.Name = "chk_tbl_business4"
        Me.chk_tbl_business4.Size = New System.Drawing.Size(72, 16)
        Me.chk_tbl_business4.TabIndex = 28
        Me.chk_tbl_business4.Text = "逸注情報"
        Me.chk_tbl_business4.UseVisualStyleBackColor = True
        '
        'chk_tbl_business3
        '
        Me.chk_tbl_business3.AutoSize = True
        Me.chk_tbl_business3.Location = New System.Drawing.Point(20, 101)
        Me.chk_tbl_business3.Name = "chk_tbl_business3"
        Me.chk_tbl_business3.Size = New System.Drawing.Size(93, 16)
        Me.chk_tbl_business3.TabIndex = 27
        Me.chk_tbl_business3.Text = "引渡し済情報"
        Me.chk_tbl_business3.UseVisualStyleBackColor = True
        '
        'chk_tbl_business2
        '
        Me.chk_tbl_business2.AutoSize = True
        Me.chk_tbl_business2.Location = New System.Drawing.Point(20, 79)
        Me.chk_tbl_business2.Name = "chk_tbl_business2"
        Me.chk_tbl_business2.Size = New System.Drawing.Size(72, 16)
        Me.chk_tbl_business2.TabIndex = 26
        Me.chk_tbl_business2.Text = "受注情報"
        Me.chk_tbl_business2.UseVisualStyleBackColor = True
        '
        'btn_unselect_all_2
        '
        Me.btn_unselect_all_2.BackColor = System.Drawing.SystemColors.ActiveBorder
        Me.btn_unselect_all_2.Location = New System.Drawing.Point(116, 18)
        Me.btn_unselect_all_2.Name = "btn_unselect_all_2"
        Me.btn_unselect_all_2.Size = New System.Drawing.Size(80, 24)
        Me.btn_unselect_all_2.TabIndex = 25
        Me.btn_unselect_all_2.Text = "全解除"
        Me.btn_unselect_all_2.UseVisualStyleBackColor = False
        '
        'btn_select_all_2
        '
        Me.btn_select_all_2.BackColor = System.Drawing.SystemColors.ActiveBorder
        Me.btn_select_all_2.Location = New System.Drawing.Point(20, 18)
        Me.btn_select_all_2.Name = "btn_select_all_2"
        Me.btn_select_all_2.Size = New System.Drawing.Size(80, 24)
        Me.btn_select_all_2.TabIndex = 24
        Me.btn_select_all_2.Text = "全選択"
        Me.btn_select_all_2.UseVisualStyleBackColor = False
        '
        'chk_tbl_business1
        '
        Me.chk_tbl_business1.AutoSize = True
        Me.chk_tbl_business1.Location = New System.Drawing.Point(20, 57)
        Me.chk_tbl_business1.Name = "chk_tbl_business1"
        Me.chk_tbl_business1.Size = New System.Drawing.Size(114, 16)
        Me.chk_tbl_business1.TabIndex = 24
        Me.chk_tbl_business1.Text = "引合・折衝中情報"
        Me.chk_tbl_business1.UseVisualStyleBackColor = True
        '
        'txt_csv_output_path
        '
        Me.txt_csv_output_path.Location = New System.Drawing.Point(122, 89)
        Me.txt_csv_output_path.Name = "txt_csv_output_path"
        Me.txt_csv_output_path.ReadOnly = True
        Me.txt_csv_output_path.Size = New System.Drawing.Size(549, 19)
        Me.txt_csv_output_path.TabIndex = 21
        '
        'Label31
        '
        Me.Label31.AutoSize = True
        Me.Label31.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label31.Location = New System.Drawing.Point(12, 120)
        Me.Label31.Name = "Label31"
        Me.Label31.Size = New System.Drawing.Size(278, 16)
        Me.Label31.TabIndex = 22
        Me.Label31.Text = "２．出力するファイルを選択してください。"
        '
        'TabPage5
        '
        Me.TabPage5.BackColor = System.Drawing.Color.BurlyWood
        Me.TabPage5.Controls.Add(Me.Panel7)
        Me.TabPage5.Location = New System.Drawing.Point(4, 22)
        Me.TabPage5.Margin = New System.Windows.Forms.Padding(0)
        Me.TabPage5.Name = "TabPage5"
        Me.TabPage5.Size = New System.Drawing.Size(691, 468)
        Me.TabPage5.TabIndex = 4
        Me.TabPage5.Text = "設定関係"
        Me.TabPage5.UseVisualStyleBackColor = True
        '
        'Panel7
        '
        Me.Panel7.Controls.Add(Me.Label21)
        Me.Panel7.Controls.Add(Me.BtnDBPath)
        Me.Panel7.Controls.Add(Me.Label22)
        Me.Panel7.Controls.Add(Me.TxtDBPath)
        Me.Panel7.Controls.Add(Me.Label23)
        Me.Panel7.Controls.Add(Me.txtInstance)
        Me.Panel7.Controls.Add(Me.Label24)
        Me.Panel7.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel7.Location = New System.Drawing.Point(0, 0)
        Me.Panel7.Margin = New System.Windows.Forms.Padding(0)
        Me.Panel7.Name = "Panel7"
        Me.Panel7.Size = New System.Drawing.Size(691, 468)
        Me.Panel7.TabIndex = 17
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label21.Location = New System.Drawing.Point(25, 23)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(76, 16)
        Me.Label21.TabIndex = 10
        Me.Label21.Text = "設定関係"
        '
        'BtnDBPath
        '
        Me.BtnDBPath.BackColor = System.Drawing.SystemColors.ActiveBorder
        Me.BtnDBPath.Location = New System.Drawing.Point(35, 155)
        Me.BtnDBPath.Name = "BtnDBPath"
        Me.BtnDBPath.Size = New System.Drawing.Size(202, 23)
        Me.BtnDBPath.TabIndex = 16
        Me.BtnDBPath.Text = "DBパス設定"
        Me.BtnDBPath.UseVisualStyleBackColor = False
        '
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.Label22.Location = New System.Drawing.Point(28, 52)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(338, 12)
        Me.Label22.TabIndex = 11
        Me.Label22.Text = "このページの設定は、不具合等が発生した場合、使用するページです。"
        '
        'TxtDBPath
        '
        Me.TxtDBPath.Location = New System.Drawing.Point(35, 184)
        Me.TxtDBPath.Name = "TxtDBPath"
        Me.TxtDBPath.ReadOnly = True
        Me.TxtDBPath.Size = New System.Drawing.Size(497, 19)
        Me.TxtDBPath.TabIndex = 15
        '
        'Label23
        '
        Me.Label23.AutoSize = True
        Me.Label23.Location = New System.Drawing.Point(28, 71)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(226, 12)
        Me.Label23.TabIndex = 11
        Me.Label23.Text = "特に指示がない場合は、変更しないでください。"
        '
        'txtInstance
        '
        Me.txtInstance.Location = New System.Drawing.Point(106, 113)
        Me.txtInstance.Name = "txtInstance"
        Me.txtInstance.Size = New System.Drawing.Size(243, 19)
        Me.txtInstance.TabIndex = 13
        Me.txtInstance.Text = "SQLExpress"
        '
        'Label24
        '
        Me.Label24.AutoSize = True
        Me.Label24.Location = New System.Drawing.Point(33, 116)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(76, 12)
        Me.Label24.TabIndex = 12
        Me.Label24.Text = "インスタンス名："
        '
        'Label39
        '
        Me.Label39.AutoSize = True
        Me.Label39.Location = New System.Drawing.Point(58, 143)
        Me.Label39.Name = "Label39"
        Me.Label39.Size = New System.Drawing.Size(499, 12)
        Me.Label39.TabIndex = 21
        Me.Label39.Text = "インストール先を変えている場合は、インストール先フォルダにある「DOC_FILES」フォルダを指定してください。"
        '
        'Label40
        '
        Me.Label40.AutoSize = True
        Me.Label40.Location = New System.Drawing.Point(58, 257)
        Me.Label40.Name = "Label40"
        Me.Label40.Size = New System.Drawing.Size(503, 12)
        Me.Label40.TabIndex = 22
        Me.Label40.Text = "インストール先を変えている場合は、インストール先フォルダにある「MyCompany」フォルダを指定してください。"
        '
        'Label41
        '
        Me.Label41.AutoSize = True
        Me.Label41.Location = New System.Drawing.Point(37, 153)
        Me.Label41.Name = "Label41"
        Me.Label41.Size = New System.Drawing.Size(634, 12)
        Me.Label41.TabIndex = 23
        Me.Label41.Text = "インストール先を変えている場合は、インストール先フォルダにある「SybeRio」フォルダを指定してく" & _
            "ださい。"
        '
        'Form1
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.ClientSize = New System.Drawing.Size(719, 555)
        Me.Controls.Add(Me.BtnEnd)
        Me.Controls.Add(Me.TabControl1)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "Form1"
        Me.Text = "お客様情報管理ソフト-インポートツール"
        Me.TabPage3.ResumeLayout(False)
        Me.Panel5.ResumeLayout(False)
        Me.Panel5.PerformLayout()
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        Me.grp_import2.ResumeLayout(False)
        Me.grp_import2.PerformLayout()
        Me.grp_import3.ResumeLayout(False)
        Me.grp_import3.PerformLayout()
        Me.GroupBox5.ResumeLayout(False)
        Me.GroupBox5.PerformLayout()
        Me.GroupBox4.ResumeLayout(False)
        Me.GroupBox4.PerformLayout()
        Me.grp_import4.ResumeLayout(False)
        Me.grp_import4.PerformLayout()
        Me.grp_import1.ResumeLayout(False)
        Me.grp_import1.PerformLayout()
        Me.TabPage2.ResumeLayout(False)
        Me.Panel4.ResumeLayout(False)
        Me.Panel4.PerformLayout()
        Me.TabPage4.ResumeLayout(False)
        Me.Panel3.ResumeLayout(False)
        Me.Panel3.PerformLayout()
        Me.TabPage1.ResumeLayout(False)
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.TabControl1.ResumeLayout(False)
        Me.TabPage6.ResumeLayout(False)
        Me.Panel2.ResumeLayout(False)
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.TabPage_ExportAll.ResumeLayout(False)
        Me.Panel6.ResumeLayout(False)
        Me.Panel6.PerformLayout()
        Me.grp_csv_output_1.ResumeLayout(False)
        Me.grp_csv_output_1.PerformLayout()
        Me.grp_csv_output_3.ResumeLayout(False)
        Me.grp_csv_output_3.PerformLayout()
        Me.grp_csv_output_2.ResumeLayout(False)
        Me.grp_csv_output_2.PerformLayout()
        Me.TabPage5.ResumeLayout(False)
        Me.Panel7.ResumeLayout(False)
        Me.Panel7.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
End Class
