' Declares the controls and state fields of a search-condition form. The controls fall into four
' group boxes (customer, family, introducer and history), and each group has a check box, a
' condition combo box and a field combo box, all numbered 1, plus the input controls for the
' values to match. The remaining fields hold the search mode, lists and flags. No method or event
' handler is declared here, so this part sets no order of calls.
Imports System
Imports System.Data.OleDb

Partial Public Class frm_search_condition
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Declared as IContainer; nothing in this part creates or fills it.
    ''' </summary>
    Private components As System.ComponentModel.IContainer
    Friend WithEvents Button2 As System.Windows.Forms.Button
    ''' <summary>
    ''' grp_customer, grp_family, grp_introducer and grp_history each have a matching chk_,
    ''' _Condition1 combo and value combo triple, named with the suffix 1.
    ''' </summary>
    Friend WithEvents grp_customer As System.Windows.Forms.GroupBox
    Friend WithEvents grp_family As System.Windows.Forms.GroupBox
    Friend WithEvents grp_introducer As System.Windows.Forms.GroupBox
    ''' <summary>
    ''' cmb_Common1 has the same name pattern as cmb_Family1, cmb_introducer1 and cmb_history1, but
    ''' no "customer" name is used for it.
    ''' </summary>
    Friend WithEvents cmb_Common1 As System.Windows.Forms.ComboBox
    Friend WithEvents cmb_Family1 As System.Windows.Forms.ComboBox
    Friend WithEvents chk_Family1 As System.Windows.Forms.CheckBox
    Friend WithEvents btn_Add_Condition As System.Windows.Forms.Button
    Friend WithEvents btn_clear_condition As System.Windows.Forms.Button
    Friend WithEvents btn_Search As System.Windows.Forms.Button
    Friend WithEvents chk_Common1 As System.Windows.Forms.CheckBox
    Friend WithEvents txt_Common_name_1 As System.Windows.Forms.TextBox
    Friend WithEvents cmb_Common_Condition1 As System.Windows.Forms.ComboBox
    Friend WithEvents cmb_Family_Condition1 As System.Windows.Forms.ComboBox
    Friend WithEvents chk_introducer1 As System.Windows.Forms.CheckBox
    Friend WithEvents cmb_introducer_Condition1 As System.Windows.Forms.ComboBox
    Friend WithEvents cmb_introducer1 As System.Windows.Forms.ComboBox
    Friend WithEvents grp_history As System.Windows.Forms.GroupBox
    Friend WithEvents cmb_history_Condition1 As System.Windows.Forms.ComboBox
    Friend WithEvents cmb_history1 As System.Windows.Forms.ComboBox
    Friend WithEvents chk_history1 As System.Windows.Forms.CheckBox
    ''' <summary>
    ''' Kana, zip, phone, mobile, fax, mail and customer code inputs are typed as LimitTextBox,
    ''' while names and addresses use the standard TextBox.
    ''' </summary>
    Friend WithEvents txt_Common_name_kana_1 As LimitTextBox
    Friend WithEvents txt_Common_zip_code_top_1 As LimitTextBox
    Friend WithEvents txt_Common_address1_1 As System.Windows.Forms.TextBox
    Friend WithEvents txt_Common_address2_1 As System.Windows.Forms.TextBox
    Friend WithEvents txt_Common_phone_top_1 As LimitTextBox
    Friend WithEvents txt_Common_mobile_top_1 As LimitTextBox
    Friend WithEvents txt_Common_fax_top_1 As LimitTextBox
    Friend WithEvents txt_Common_mail_top_1 As LimitTextBox
    ''' <summary>
    ''' A date is entered through three combo boxes (year, month, day), each with its own label.
    ''' </summary>
    Friend WithEvents lbl_day_1 As System.Windows.Forms.Label
    Friend WithEvents lbl_month_1 As System.Windows.Forms.Label
    Friend WithEvents lbl_year_1 As System.Windows.Forms.Label
    Friend WithEvents cmb_day_1 As System.Windows.Forms.ComboBox
    Friend WithEvents cmb_month_1 As System.Windows.Forms.ComboBox
    Friend WithEvents cmb_year_1 As System.Windows.Forms.ComboBox
    Friend WithEvents cmb_sex_1 As System.Windows.Forms.ComboBox
    Friend WithEvents cmb_kind_1 As System.Windows.Forms.ComboBox
    Friend WithEvents txt_Family_name_kana_1 As LimitTextBox
    Friend WithEvents cmb_Family_living_1 As System.Windows.Forms.ComboBox
    Friend WithEvents cmb_Family_sex_1 As System.Windows.Forms.ComboBox
    Friend WithEvents txt_Family_name_1 As System.Windows.Forms.TextBox
    Friend WithEvents lbl_Family_birthday_day_1 As System.Windows.Forms.Label
    Friend WithEvents cmb_Family_generation_1 As System.Windows.Forms.ComboBox
    Friend WithEvents lbl_Family_birthday_month_1 As System.Windows.Forms.Label
    Friend WithEvents cmb_Family_relation_1 As System.Windows.Forms.ComboBox
    Friend WithEvents lbl_Family_birthday_year_1 As System.Windows.Forms.Label
    Friend WithEvents cmb_Family_birthday_year_1 As System.Windows.Forms.ComboBox
    Friend WithEvents cmb_Family_birthday_day_1 As System.Windows.Forms.ComboBox
    Friend WithEvents cmb_Family_birthday_month_1 As System.Windows.Forms.ComboBox
    Friend WithEvents txt_intr_fax_top_1 As LimitTextBox
    Friend WithEvents txt_intr_mobile_top_1 As LimitTextBox
    Friend WithEvents txt_intr_phone_top_1 As LimitTextBox
    Friend WithEvents txt_intr_address2_1 As System.Windows.Forms.TextBox
    Friend WithEvents txt_intr_address1_1 As System.Windows.Forms.TextBox
    Friend WithEvents txt_intr_name_kana_1 As LimitTextBox
    Friend WithEvents txt_intr_name_1 As System.Windows.Forms.TextBox
    Friend WithEvents txt_intr_zip_top_1 As LimitTextBox
    Friend WithEvents txt_intr_customer_cd_1 As LimitTextBox
    ''' <summary>
    ''' History has a salesman combo and day/month combos with year, month and day labels; no year
    ''' combo is declared among these fields.
    ''' </summary>
    Friend WithEvents cmb_history_salesman_1 As System.Windows.Forms.ComboBox
    Friend WithEvents lbl_history_day_1 As System.Windows.Forms.Label
    Friend WithEvents lbl_history_month_1 As System.Windows.Forms.Label
    Friend WithEvents lbl_history_year_1 As System.Windows.Forms.Label
    Friend WithEvents cmb_history_day_1 As System.Windows.Forms.ComboBox
    Friend WithEvents cmb_history_month_1 As System.Windows.Forms.ComboBox

    ''' <summary>
    ''' Public, so any code holding the form can read or set it; as an Integer field it starts at 0.
    ''' </summary>
    Public load_flg As Integer

#Region "クラス変数"
    ''' <summary>
    ''' Integer field, so it starts at 0 until assigned.
    ''' </summary>
    Private mSearchMode As Integer
    ''' <summary>
    ''' ArrayList fields start as Nothing until assigned, and their items come back as Object, so
    ''' readers must cast them.
    ''' </summary>
    Private mCustomerIdList As ArrayList
    ''' <summary>
    ''' The En, Jp and No lists share one naming pattern; nothing here keeps their lengths or order
    ''' in step.
    ''' </summary>
    Private mSearchConditionListEn As ArrayList
    Private mSearchConditionListJp As ArrayList
    Private mSearchConditionNoList As ArrayList
    ''' <summary>
    ''' As a Boolean field it starts as False.
    ''' </summary>
    Private mInitFlg As Boolean 'すぐ上の作った配列に対してのフラグ
#End Region
End Class
