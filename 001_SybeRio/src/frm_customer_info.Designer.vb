Partial Public Class frm_customer_info
    Inherits System.Windows.Forms.Form

    Public Sub New()
        InitializeComponent()
    End Sub

    'フォームがコンポーネントの一覧をクリーンアップするために dispose をオーバーライドします。
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    Friend WithEvents Button5 As System.Windows.Forms.Button
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents btn_customer_cancel As System.Windows.Forms.Button
    Friend WithEvents btn_customer_modify As System.Windows.Forms.Button
    Friend WithEvents btn_customer_edit As System.Windows.Forms.Button
    Friend WithEvents btn_print As System.Windows.Forms.Button
    Friend WithEvents btn_map As System.Windows.Forms.Button
    Friend WithEvents lbl_mail As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents cmb_day As System.Windows.Forms.ComboBox
    Friend WithEvents cmb_month As System.Windows.Forms.ComboBox
    Friend WithEvents cmb_year As System.Windows.Forms.ComboBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents cmb_sex As System.Windows.Forms.ComboBox
    Friend WithEvents lbl_kind As System.Windows.Forms.Label
    Friend WithEvents lbl_sex As System.Windows.Forms.Label
    Friend WithEvents lbl_mobile As System.Windows.Forms.Label
    Friend WithEvents lbl_fax As System.Windows.Forms.Label
    Friend WithEvents btn_customer_zip_search As System.Windows.Forms.Button
    Friend WithEvents txt_customer_memo As System.Windows.Forms.TextBox
    Friend WithEvents Label44 As System.Windows.Forms.Label
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents Label24 As System.Windows.Forms.Label
    Friend WithEvents txt_address2 As System.Windows.Forms.TextBox
    Friend WithEvents txt_address As System.Windows.Forms.TextBox
    Friend WithEvents txt_name As System.Windows.Forms.TextBox
    Friend WithEvents txt_recognition As System.Windows.Forms.TextBox
    Friend WithEvents txt_customer_cd As System.Windows.Forms.TextBox
    Friend WithEvents lbl_birthday As System.Windows.Forms.Label
    Friend WithEvents lbl_phone As System.Windows.Forms.Label
    Friend WithEvents lbl_address2 As System.Windows.Forms.Label
    Friend WithEvents lbl_address As System.Windows.Forms.Label
    Friend WithEvents lbl_name_kana As System.Windows.Forms.Label
    Friend WithEvents lbl_name As System.Windows.Forms.Label
    Friend WithEvents lbl_recognition As System.Windows.Forms.Label
    Friend WithEvents lbl_customer_cd As System.Windows.Forms.Label
    Friend WithEvents lbl_zip As System.Windows.Forms.Label
    Friend WithEvents cmb_kind As System.Windows.Forms.ComboBox
    Friend WithEvents page_house2 As System.Windows.Forms.TabPage
    Friend WithEvents page_family As System.Windows.Forms.TabPage
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents btn_pet_new As System.Windows.Forms.Button
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents btn_family_new As System.Windows.Forms.Button
    Friend WithEvents tab_customer As System.Windows.Forms.TabControl
    Friend WithEvents btn_house_new As System.Windows.Forms.Button
    Friend WithEvents page_history As System.Windows.Forms.TabPage
    Friend WithEvents cmb_sales_kind As System.Windows.Forms.ComboBox
    Friend WithEvents Label34 As System.Windows.Forms.Label
    Friend WithEvents btn_history_new As System.Windows.Forms.Button
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents btn_introducer_new As System.Windows.Forms.Button
    Friend WithEvents grp_house As System.Windows.Forms.GroupBox
    Friend WithEvents grp_customer As System.Windows.Forms.GroupBox
    Friend WithEvents dg_family As System.Windows.Forms.DataGridView
    Friend WithEvents txt_phone_bottom As LimitTextBox
    Friend WithEvents txt_phone_middle As LimitTextBox
    Friend WithEvents txt_phone_top As LimitTextBox
    Friend WithEvents txt_mobile_bottom As LimitTextBox
    Friend WithEvents txt_mobile_middle As LimitTextBox
    Friend WithEvents txt_mobile_top As LimitTextBox
    Friend WithEvents txt_fax_bottom As LimitTextBox
    Friend WithEvents txt_fax_middle As LimitTextBox
    Friend WithEvents txt_fax_top As LimitTextBox
    Friend WithEvents txt_zip_bottom As LimitTextBox
End Class
