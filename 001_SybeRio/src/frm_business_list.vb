' Holds the designer-declared controls and shared values for a form that lists business records in
' several data grids, one per group named by the column prefixes delivery, cancel and all. It also
' holds a construction-form combo box. Numbered search-condition codes are kept in three separate
' groups: text fields, date fields and amount fields. Operator strings express inclusive bounds or
' equality, and five public integer counters can be read or set from outside the form.
Imports OBBEREX.Utility
Imports System.Data.SqlClient
Imports zip_code_search.clsZipSearch
Imports zip_code_search.form_result_disp
Imports ConstPackage.Constants

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frm_business_list
    Inherits System.Windows.Forms.Form

    'Windows フォーム デザイナーで必要です。

    Friend WithEvents DataGridViewTextBoxColumn18 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column8 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn19 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column11 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column24 As System.Windows.Forms.DataGridViewTextBoxColumn
    ''' <summary>
    ''' The business and customer code columns give each delivery-grid row the keys that other code
    ''' can use to find its record.
    ''' </summary>
    Friend WithEvents col_delivery_business_cd As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents col_delivery_customer_cd As System.Windows.Forms.DataGridViewTextBoxColumn
    ''' <summary>
    ''' Button columns draw a clickable button in each cell of the cancel grid. Clicks arrive
    ''' through the grid's cell events, so handlers must check the column to tell the detail button
    ''' from the delete button.
    ''' </summary>
    Friend WithEvents col_cancel_detail As System.Windows.Forms.DataGridViewButtonColumn
    Friend WithEvents col_cancel_del As System.Windows.Forms.DataGridViewButtonColumn
    Friend WithEvents col_rank As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn7 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents col_cancel_salesman As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn8 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn9 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column16 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column20 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents col_cancel_house_address As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn10 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn11 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn12 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column12 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column25 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents col_cancel_business_cd As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents col_cancel_customer_cd As System.Windows.Forms.DataGridViewTextBoxColumn
    ''' <summary>
    ''' The same detail and delete button pair for the all grid. It is a separate column instance,
    ''' so handlers written for the cancel grid do not cover it.
    ''' </summary>
    Friend WithEvents col_all_detail As System.Windows.Forms.DataGridViewButtonColumn
    Friend WithEvents col_all_del As System.Windows.Forms.DataGridViewButtonColumn
    Friend WithEvents Column2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn21 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents col_all_salesman As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents col_all_customer_name As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents col_all_house_name As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column18 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column21 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents col_all_house_address As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents col_all_phone As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column4 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn25 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column9 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn26 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn27 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column5 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column26 As System.Windows.Forms.DataGridViewTextBoxColumn
    ''' <summary>
    ''' The all grid carries three key codes (business, customer, house) plus a status column, one
    ''' more key than the delivery and cancel grids declare.
    ''' </summary>
    Friend WithEvents col_all_business_cd As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents col_all_customer_cd As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents col_all_house_cd As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents col_all_status As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents col_last_order_money As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Label35 As System.Windows.Forms.Label
    ''' <summary>
    ''' The construction-form selector is a plain ComboBox. Its items and selected value come from
    ''' code other than these declarations.
    ''' </summary>
    Friend WithEvents cmb_construction_form As System.Windows.Forms.ComboBox
    Friend WithEvents Label36 As System.Windows.Forms.Label

    ''' <summary>
    ''' Text-field condition codes run from 1 to 15. These Const members carry no access modifier,
    ''' so they are private to the class. Each group restarts at 1, so a code only has meaning
    ''' together with its group. CONDITION_CUSTOMER_NAME, CONDITION_RECEPTIONIST_DATE and
    ''' CONDITION_ESTIMATE all equal 1.
    ''' </summary>
    Const CONDITION_CUSTOMER_NAME As Integer = 1
    Const CONDITION_CUSTOMER_NAME_KANA As Integer = 2
    Const CONDITION_ADDRESS1 As Integer = 3
    Const CONDITION_ADDRESS2 As Integer = 4
    Const CONDITION_PHONE As Integer = 5
    Const CONDITION_HOUSE_NAME As Integer = 6
    Const CONDITION_HOUSE_ADDRESS1 As Integer = 7
    Const CONDITION_HOUSE_ADDRESS2 As Integer = 8
    Const CONDITION_HOUSE_COMMON_ID As Integer = 9
    Const CONDITION_INTRODUCER_NAME As Integer = 10
    Const CONDITION_INTRODUCER_NAME_KANA As Integer = 11
    Const CONDITION_RECEPTIONIST_NAME As Integer = 12
    Const CONDITION_SALESMAN_NAME As Integer = 13
    Const CONDITION_MEMO As Integer = 14
    Const CONDITION_NEXT_ACTION As Integer = 15
    ''' <summary>
    ''' Date-field condition codes run from 1 to 13. The five expected-receipt dates take
    ''' consecutive codes, so receipt slot n maps to 8 + n. For example, slot 3 gives 11.
    ''' </summary>
    Const CONDITION_RECEPTIONIST_DATE As Integer = 1
    Const CONDITION_ESTIMATE_DATE As Integer = 2
    Const CONDITION_ORDER_EXPECTED_DATE As Integer = 3
    Const CONDITION_ORDER_DATE As Integer = 4
    Const CONDITION_COMPLETION_EXPECTED_DATE As Integer = 5
    Const CONDITION_CANCEL_DATE As Integer = 6
    Const CONDITION_STOP_DATE As Integer = 7
    Const CONDITION_DELIVERY_DATE As Integer = 8
    Const CONDITION_EXPECTED_RECEIPT_DATE_1 As Integer = 9
    Const CONDITION_EXPECTED_RECEIPT_DATE_2 As Integer = 10
    Const CONDITION_EXPECTED_RECEIPT_DATE_3 As Integer = 11
    Const CONDITION_EXPECTED_RECEIPT_DATE_4 As Integer = 12
    Const CONDITION_EXPECTED_RECEIPT_DATE_5 As Integer = 13
    ''' <summary>
    ''' Amount-field condition codes run from 1 to 4, covering the estimate and order amounts and
    ''' their gross margins.
    ''' </summary>
    Const CONDITION_ESTIMATE As Integer = 1
    Const CONDITION_ORDER As Integer = 2
    Const CONDITION_ESTIMATE_GROSS_MARGIN As Integer = 3
    Const CONDITION_GROSS_MARGIN As Integer = 4
    ''' <summary>
    ''' The bounds are inclusive. With a limit of 100, CONDITION_OVER matches 100 and above,
    ''' CONDITION_UNDER matches 100 and below, and CONDITION_EQUAL matches only 100.
    ''' </summary>
    Const CONDITION_OVER As String = ">="
    Const CONDITION_UNDER As String = "<="
    Const CONDITION_EQUAL As String = "="

    ''' <summary>
    ''' The counters are public integer fields. Each starts at 0 until code assigns it, so a reader
    ''' sees 0 before any count has been stored.
    ''' </summary>
    Public negotiations_count As Integer
    Public order_count As Integer
    Public delivery_count As Integer
    Public cancel_count As Integer
    Public all_count As Integer

End Class
