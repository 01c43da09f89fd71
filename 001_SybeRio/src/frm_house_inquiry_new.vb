' Holds the control fields, constructor and disposal for a Windows Forms house inquiry entry form.
' The controls fall into a customer block (codes, name, addresses, birthday, sex, memo, search
' buttons), an inquiry group (reception date, receptionist, salesman, division, rank, memo) and a
' house group (code, name, postal code, phone, fax, addresses, land and building details). Every
' control is a Friend WithEvents field, so any Handles clause on one of them is attached only once
' that field is assigned. Three public strings hold the selected customer code, the selected house
' code and the inserted business code, and any code with a reference to the form can read or set
' them.
Imports zip_code_search

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frm_house_inquiry_new
    Inherits System.Windows.Forms.Form

    'Windows フォーム デザイナで必要です。
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' The birthday is entered through three separate combo boxes for year, month and day, so any
    ''' date built from them needs all three selections.
    ''' </summary>
    Friend WithEvents lbl_birthday As System.Windows.Forms.Label
    Friend WithEvents cmb_day As System.Windows.Forms.ComboBox
    ''' <summary>
    ''' The customer block has two code fields: txt_cust_customer_cd here is a plain TextBox, while
    ''' txt_customer_code further down is a LimitTextBox.
    ''' </summary>
    Friend WithEvents txt_cust_customer_cd As System.Windows.Forms.TextBox
    Friend WithEvents cmb_month As System.Windows.Forms.ComboBox
    Friend WithEvents txt_cust_recognition As System.Windows.Forms.TextBox
    Friend WithEvents cmb_year As System.Windows.Forms.ComboBox
    Friend WithEvents txt_cust_name As System.Windows.Forms.TextBox
    Friend WithEvents Label48 As System.Windows.Forms.Label
    Friend WithEvents txt_cust_address1 As System.Windows.Forms.TextBox
    Friend WithEvents Label49 As System.Windows.Forms.Label
    Friend WithEvents txt_cust_address2 As System.Windows.Forms.TextBox
    Friend WithEvents Label50 As System.Windows.Forms.Label
    Friend WithEvents Label51 As System.Windows.Forms.Label
    Friend WithEvents Label52 As System.Windows.Forms.Label
    Friend WithEvents Label53 As System.Windows.Forms.Label
    Friend WithEvents cmb_sex As System.Windows.Forms.ComboBox
    Friend WithEvents Label54 As System.Windows.Forms.Label
    Friend WithEvents Label55 As System.Windows.Forms.Label
    Friend WithEvents txt_customer_memo As System.Windows.Forms.TextBox
    Friend WithEvents lbl_kind As System.Windows.Forms.Label
    Friend WithEvents lbl_fax As System.Windows.Forms.Label
    Friend WithEvents lbl_sex As System.Windows.Forms.Label
    Friend WithEvents lbl_mobile As System.Windows.Forms.Label
    Friend WithEvents btn_cancel As System.Windows.Forms.Button
    Friend WithEvents btn_regist As System.Windows.Forms.Button
    ''' <summary>
    ''' The inquiry group box contains the reception date, again split into year, month and day
    ''' combo boxes, plus the staff, division, rank and memo inputs.
    ''' </summary>
    Friend WithEvents grp_inquiry As System.Windows.Forms.GroupBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents cmb_reception_day As System.Windows.Forms.ComboBox
    Friend WithEvents cmb_reception_month As System.Windows.Forms.ComboBox
    Friend WithEvents cmb_reception_year As System.Windows.Forms.ComboBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents txt_inquiry_memo As System.Windows.Forms.TextBox
    Friend WithEvents cmb_rank As System.Windows.Forms.ComboBox
    Friend WithEvents Label42 As System.Windows.Forms.Label
    Friend WithEvents cmb_inquiry_div As System.Windows.Forms.ComboBox
    Friend WithEvents Label41 As System.Windows.Forms.Label
    Friend WithEvents cmb_salesman As System.Windows.Forms.ComboBox
    Friend WithEvents Label40 As System.Windows.Forms.Label
    Friend WithEvents Label38 As System.Windows.Forms.Label
    Friend WithEvents cmb_receptionist As System.Windows.Forms.ComboBox
    Friend WithEvents Label37 As System.Windows.Forms.Label
    ''' <summary>
    ''' The house group box gathers the property's identity, contact fields and building details;
    ''' numeric-style inputs such as parking and areas use LimitTextBox rather than TextBox.
    ''' </summary>
    Friend WithEvents grp_house As System.Windows.Forms.GroupBox
    Friend WithEvents txt_parking As SybeRio.LimitTextBox
    Friend WithEvents Label57 As System.Windows.Forms.Label
    Friend WithEvents txt_building_area As SybeRio.LimitTextBox
    Friend WithEvents txt_land_area As SybeRio.LimitTextBox
    ''' <summary>
    ''' Land and building areas each pair a value box with a unit combo box, so an area only has
    ''' meaning together with its selected unit.
    ''' </summary>
    Friend WithEvents cmb_building_unit As System.Windows.Forms.ComboBox
    Friend WithEvents cmb_land_unit As System.Windows.Forms.ComboBox
    Friend WithEvents Label58 As System.Windows.Forms.Label
    Friend WithEvents Label59 As System.Windows.Forms.Label
    Friend WithEvents cmb_layout As System.Windows.Forms.ComboBox
    Friend WithEvents Label56 As System.Windows.Forms.Label
    Friend WithEvents cmb_building_structure As System.Windows.Forms.ComboBox
    Friend WithEvents cmb_maker As System.Windows.Forms.ComboBox
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents cmb_building_type As System.Windows.Forms.ComboBox
    Friend WithEvents cmb_Possession As System.Windows.Forms.ComboBox
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents Label39 As System.Windows.Forms.Label
    ''' <summary>
    ''' Fax and phone numbers are each split into three LimitTextBox segments (top, middle, bottom),
    ''' and the postal code into two, so a full number is the segments joined in that order.
    ''' </summary>
    Friend WithEvents txt_house_fax_bottom As SybeRio.LimitTextBox
    Friend WithEvents txt_house_fax_middle As SybeRio.LimitTextBox
    Friend WithEvents txt_house_fax_top As SybeRio.LimitTextBox
    Friend WithEvents txt_house_phone_bottom As SybeRio.LimitTextBox
    Friend WithEvents txt_house_phone_middle As SybeRio.LimitTextBox
    Friend WithEvents txt_house_phone_top As SybeRio.LimitTextBox
    Friend WithEvents txt_house_zip_bottom As SybeRio.LimitTextBox
    Friend WithEvents txt_house_zip_top As SybeRio.LimitTextBox
    Friend WithEvents txt_house_cd As System.Windows.Forms.TextBox
    Friend WithEvents Label43 As System.Windows.Forms.Label
    Friend WithEvents txt_house_memo As System.Windows.Forms.TextBox
    Friend WithEvents cmb_fiscal_year As System.Windows.Forms.ComboBox
    Friend WithEvents Label36 As System.Windows.Forms.Label
    Friend WithEvents Label34 As System.Windows.Forms.Label
    Friend WithEvents Label35 As System.Windows.Forms.Label
    Friend WithEvents Label33 As System.Windows.Forms.Label
    Friend WithEvents Label31 As System.Windows.Forms.Label
    Friend WithEvents Label32 As System.Windows.Forms.Label
    Friend WithEvents Label30 As System.Windows.Forms.Label
    Friend WithEvents txt_house_address2 As System.Windows.Forms.TextBox
    Friend WithEvents txt_house_address1 As System.Windows.Forms.TextBox
    Friend WithEvents Label28 As System.Windows.Forms.Label
    Friend WithEvents Label29 As System.Windows.Forms.Label
    Friend WithEvents Label26 As System.Windows.Forms.Label
    Friend WithEvents Label27 As System.Windows.Forms.Label
    Friend WithEvents txt_house_name As System.Windows.Forms.TextBox
    Friend WithEvents Label25 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents cmb_construction_form As System.Windows.Forms.ComboBox
    Friend WithEvents Label62 As System.Windows.Forms.Label
    ''' <summary>
    ''' This salesman combo belongs to the customer block and is separate from cmb_salesman in the
    ''' inquiry group, so the two can hold different selections.
    ''' </summary>
    Friend WithEvents cmb_cus_salesman As System.Windows.Forms.ComboBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    ''' <summary>
    ''' Three search buttons offer separate customer lookups, by code, by kana and by name.
    ''' </summary>
    Friend WithEvents btn_cus_search_cd As System.Windows.Forms.Button
    Friend WithEvents btn_cus_search_kana As System.Windows.Forms.Button
    Friend WithEvents btn_cus_search_name As System.Windows.Forms.Button
    Friend WithEvents txt_customer_code As SybeRio.LimitTextBox
    ''' <summary>
    ''' The two attribute combo boxes each have their own label field, lbl_attribute1 and
    ''' lbl_attribute2.
    ''' </summary>
    Friend WithEvents cmb_attribute2 As System.Windows.Forms.ComboBox
    Friend WithEvents lbl_attribute2 As System.Windows.Forms.Label
    Friend WithEvents cmb_attribute1 As System.Windows.Forms.ComboBox
    Friend WithEvents lbl_attribute1 As System.Windows.Forms.Label
    Friend WithEvents txt_common_id As SybeRio.LimitTextBox
    Friend WithEvents Label22 As System.Windows.Forms.Label

    '選択された顧客CD
    Public select_customer_cd As String
    '選択された物件CD
    Public select_house_cd As String
    '挿入された商談CD
    Public insert_business_cd As String

    ''' <summary>
    ''' The constructor calls InitializeComponent before anything else, so every control field stays
    ''' Nothing until that call has run.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()> _
    Public Sub New()
        InitializeComponent()
    End Sub

    'フォームがコンポーネントの一覧をクリーンアップするために dispose をオーバーライドします。
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The Try/Finally makes the base Dispose run even when disposing the component container
        ' throws.
        Try
            ' The container is disposed only when disposing is True, meaning Dispose was called
            ' from code rather than from the finalizer, and only when it was created.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            ' The base Form disposal runs last, with the same disposing flag passed on.
            MyBase.Dispose(disposing)
        End Try
    End Sub

End Class
