' Declares the designer-managed half of a Windows Forms form: the controls it holds as fields, the
' release of its component container, and a constructor that builds the form. Each control is a
' Friend WithEvents field, so a method of this class can attach to it with a Handles clause, and
' any code in the assembly can reach it directly. The fields hold Nothing until
' InitializeComponent, called from the constructor, assigns them, so nothing may touch a control
' before construction finishes. Dispose frees the components container on an explicit dispose and
' then hands over to the base Form. The public first_displayed_scrolling_row_index field is
' declared here but never read or set in this code, so it stays 0 until other code assigns it.
Imports System.Data.OleDb
Imports System.Math
Imports System.String

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frm_inquiry_new
    Inherits System.Windows.Forms.Form

    'フォームがコンポーネントの一覧をクリーンアップするために dispose をオーバーライドします。
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Managed components are released only on an explicit Dispose call (disposing True). On
        ' the finalizer path (False) they are left alone, since they may already have been
        ' finalized. The Nothing check covers a form whose container was never assigned, because
        ' the field has no initializer.
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        ' This runs on every path, after the container is handled. The base Form therefore always
        ' does its own cleanup, for both True and False, even when components is Nothing.
        MyBase.Dispose(disposing)
    End Sub

    'Windows フォーム デザイナで必要です。
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' With WithEvents, assigning a new control to one of these fields detaches any Handles-bound
    ''' handlers from the old control and attaches them to the new one. Replacing a control at run
    ''' time therefore keeps its handlers, but only through the field.
    ''' </summary>
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents txt_intr_address2 As System.Windows.Forms.TextBox
    Friend WithEvents txt_intr_address1 As System.Windows.Forms.TextBox
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents lbl_address1 As System.Windows.Forms.Label
    Friend WithEvents Label23 As System.Windows.Forms.Label
    Friend WithEvents Label24 As System.Windows.Forms.Label
    Friend WithEvents Label61 As System.Windows.Forms.Label
    Friend WithEvents Label63 As System.Windows.Forms.Label
    Friend WithEvents Label64 As System.Windows.Forms.Label
    Friend WithEvents txt_intr_name As System.Windows.Forms.TextBox
    Friend WithEvents Label65 As System.Windows.Forms.Label
    Friend WithEvents txt_intr_customer_name As System.Windows.Forms.TextBox
    Friend WithEvents btn_intr_search_serch As System.Windows.Forms.Button
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents txt_cust_recognition As System.Windows.Forms.TextBox
    Friend WithEvents cmb_year As System.Windows.Forms.ComboBox
    Friend WithEvents txt_house_cd As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents btn_intr_search_cd As System.Windows.Forms.Button
    Friend WithEvents btn_intr_search_kana As System.Windows.Forms.Button
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    ''' <summary>
    ''' Day, month and year are three independent combo boxes. Their selections alone do not form a
    ''' checked calendar date; for example, day 31 can be chosen together with a 30-day month.
    ''' </summary>
    Friend WithEvents cmb_reception_day As System.Windows.Forms.ComboBox
    Friend WithEvents cmb_reception_month As System.Windows.Forms.ComboBox
    Friend WithEvents cmb_reception_year As System.Windows.Forms.ComboBox
    Friend WithEvents grp_customer As System.Windows.Forms.GroupBox
    Friend WithEvents txt_intr_memo As System.Windows.Forms.TextBox
    Friend WithEvents Label10 As System.Windows.Forms.Label
    ''' <summary>
    ''' These inputs are declared as LimitTextBox rather than TextBox. Changing a field's type here
    ''' changes it for every caller and must match the control that InitializeComponent creates.
    ''' </summary>
    Friend WithEvents txt_cust_name_kana As LimitTextBox
    Friend WithEvents txt_cust_zip_bottom As LimitTextBox
    Friend WithEvents txt_cust_zip_top As LimitTextBox
    ''' <summary>
    ''' A single phone, fax or mobile number is held in three boxes (top, middle, bottom), and a zip
    ''' code in two (top, bottom). Code that reads or fills one number has to handle every part.
    ''' </summary>
    Friend WithEvents txt_cust_phone_top As LimitTextBox
    Friend WithEvents txt_cust_phone_middle As LimitTextBox
    Friend WithEvents txt_cust_mail_top As LimitTextBox
    Friend WithEvents txt_cust_fax_bottom As LimitTextBox
    Friend WithEvents txt_cust_fax_middle As LimitTextBox
    Friend WithEvents txt_cust_fax_top As LimitTextBox
    Friend WithEvents txt_cust_mobile_bottom As LimitTextBox
    Friend WithEvents txt_cust_mobile_middle As LimitTextBox
    Friend WithEvents txt_cust_mobile_top As LimitTextBox
    Friend WithEvents txt_cust_phone_bottom As LimitTextBox
    Friend WithEvents txt_house_zip_bottom As LimitTextBox
    Friend WithEvents txt_house_zip_top As LimitTextBox
    Friend WithEvents txt_cust_customer_kana As LimitTextBox
    Friend WithEvents txt_cust_mail_bottom As LimitTextBox
    Friend WithEvents txt_house_fax_bottom As LimitTextBox
    Friend WithEvents txt_house_fax_middle As LimitTextBox
    Friend WithEvents txt_house_fax_top As LimitTextBox
    Friend WithEvents txt_house_phone_bottom As LimitTextBox
    Friend WithEvents txt_house_phone_middle As LimitTextBox
    Friend WithEvents txt_house_phone_top As LimitTextBox
    Friend WithEvents txt_intr_phone_top As LimitTextBox
    Friend WithEvents txt_intr_fax_bottom As LimitTextBox
    Friend WithEvents txt_intr_fax_middle As LimitTextBox
    Friend WithEvents txt_intr_fax_top As LimitTextBox
    Friend WithEvents txt_intr_mobile_bottom As LimitTextBox
    Friend WithEvents txt_intr_mobile_middle As LimitTextBox
    Friend WithEvents txt_intr_mobile_top As LimitTextBox
    Friend WithEvents txt_intr_phone_bottom As LimitTextBox
    Friend WithEvents txt_intr_phone_middle As LimitTextBox
    Friend WithEvents txt_intr_zip_bottom As LimitTextBox
    Friend WithEvents txt_intr_zip_top As LimitTextBox
    Friend WithEvents txt_intr_name_kana As LimitTextBox
    Friend WithEvents txt_intr_customer_cd As LimitTextBox
    Friend WithEvents btn_business_list As System.Windows.Forms.Button
    ''' <summary>
    ''' This field and txt_intr_customer_cd are separate LimitTextBox fields, so writing a code into
    ''' one does not change the other.
    ''' </summary>
    Friend WithEvents txt_introducer_cd As LimitTextBox
    Friend WithEvents btn_intr_clear As System.Windows.Forms.Button
    Friend WithEvents btn_cust_clear As System.Windows.Forms.Button
    Friend WithEvents btn_house_clear As System.Windows.Forms.Button
    Friend WithEvents pic_rogo As System.Windows.Forms.PictureBox
    Friend WithEvents btn_address_copy As System.Windows.Forms.Button
    Friend WithEvents lbl_rank As System.Windows.Forms.Label
    ''' <summary>
    ''' Five attribute-related pieces are declared: cmb_attribute, cmb_attribute1 and
    ''' cmb_attribute2, plus the labels lbl_attribute, lbl_attribute1 and lbl_attribute2. They are
    ''' separate controls, so setting one does not change the others.
    ''' </summary>
    Friend WithEvents cmb_attribute As System.Windows.Forms.ComboBox
    Friend WithEvents cmb_cus_rank As System.Windows.Forms.ComboBox
    Friend WithEvents lbl_attribute As System.Windows.Forms.Label
    Friend WithEvents txt_intr_customer_kana As LimitTextBox
    Friend WithEvents cmb_building_structure As System.Windows.Forms.ComboBox
    Friend WithEvents cmb_maker As System.Windows.Forms.ComboBox
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents cmb_building_type As System.Windows.Forms.ComboBox
    Friend WithEvents cmb_Possession As System.Windows.Forms.ComboBox
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents Label39 As System.Windows.Forms.Label
    Friend WithEvents cmb_layout As System.Windows.Forms.ComboBox
    Friend WithEvents Label56 As System.Windows.Forms.Label
    Friend WithEvents txt_parking As LimitTextBox
    Friend WithEvents Label57 As System.Windows.Forms.Label
    Friend WithEvents txt_building_area As LimitTextBox
    Friend WithEvents txt_land_area As LimitTextBox
    Friend WithEvents cmb_building_unit As System.Windows.Forms.ComboBox
    Friend WithEvents cmb_land_unit As System.Windows.Forms.ComboBox
    Friend WithEvents Label58 As System.Windows.Forms.Label
    Friend WithEvents Label59 As System.Windows.Forms.Label
    Friend WithEvents lbl_msg As System.Windows.Forms.Label
    Friend WithEvents cmb_cus_salesman As System.Windows.Forms.ComboBox
    Friend WithEvents Label60 As System.Windows.Forms.Label
    Friend WithEvents cmb_construction_form As System.Windows.Forms.ComboBox
    Friend WithEvents Label62 As System.Windows.Forms.Label
    Friend WithEvents btn_cus_search_cd As System.Windows.Forms.Button
    Friend WithEvents btn_cus_search_kana As System.Windows.Forms.Button
    Friend WithEvents btn_cus_search_name As System.Windows.Forms.Button
    Friend WithEvents txt_customer_code As LimitTextBox
    Friend WithEvents cmb_attribute2 As System.Windows.Forms.ComboBox
    Friend WithEvents lbl_attribute2 As System.Windows.Forms.Label
    Friend WithEvents cmb_attribute1 As System.Windows.Forms.ComboBox
    Friend WithEvents lbl_attribute1 As System.Windows.Forms.Label
    Friend WithEvents txt_common_id As LimitTextBox
    Friend WithEvents Label66 As System.Windows.Forms.Label

    'スクロールバー初期表示行
    Public first_displayed_scrolling_row_index As Integer

    ''' <summary>
    ''' DebuggerNonUserCode makes the debugger step over this constructor as non-user code.
    ''' InitializeComponent is its only statement, so whatever control setup it does is complete
    ''' before New returns, and first_displayed_scrolling_row_index keeps its default of 0.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()> _
    Public Sub New()
        InitializeComponent()
    End Sub

End Class
