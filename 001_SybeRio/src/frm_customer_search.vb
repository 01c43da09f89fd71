'****************************************************************************************************
'***** Name    : 顧客検索
'***** Contents: 検索条件入力、結果一覧を表示する
'***** Date    : 2015.01.22
'****************************************************************************************************
Imports SybeRio.xls_mod
Imports System.Drawing.Printing
Imports System.Data.SqlClient

Partial Public Class frm_customer_search
    Inherits System.Windows.Forms.Form

    'Windows フォーム デザイナーで必要です。
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Each control field is declared WithEvents so that handler methods can attach to its events
    ''' through Handles clauses; assigning a new control to a field moves those handlers to the new
    ''' instance.
    ''' </summary>
    Friend WithEvents btn_ToCustomerMenu As System.Windows.Forms.Button
    Friend WithEvents grp_search_1 As System.Windows.Forms.GroupBox
    Friend WithEvents grp_search_2 As System.Windows.Forms.GroupBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents btn_search_4 As System.Windows.Forms.Button
    Friend WithEvents btn_search_5 As System.Windows.Forms.Button
    Friend WithEvents lbl_search_item_1 As System.Windows.Forms.Label
    Friend WithEvents lbl_search_item_2 As System.Windows.Forms.Label
    Friend WithEvents lbl_search_item_3 As System.Windows.Forms.Label
    Friend WithEvents btn_search_item_1 As System.Windows.Forms.Button
    Friend WithEvents btn_delete_search_item_1 As System.Windows.Forms.Button
    Friend WithEvents btn_search_item_2 As System.Windows.Forms.Button
    Friend WithEvents btn_search_item_3 As System.Windows.Forms.Button
    Friend WithEvents btn_delete_search_item_2 As System.Windows.Forms.Button
    Friend WithEvents btn_delete_search_item_3 As System.Windows.Forms.Button
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents btn_condition_regist As System.Windows.Forms.Button
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents btn_search_3 As System.Windows.Forms.Button
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents btn_check As System.Windows.Forms.Button
    Friend WithEvents btn_uncheck As System.Windows.Forms.Button
    Friend WithEvents btn_print As System.Windows.Forms.Button

    ''' <summary>
    ''' Holds the search type as an integer, which starts at 0 when the form is constructed.
    ''' </summary>
    Private this_search_type As Integer = 0         '検索タイプ

    ''' <summary>
    ''' Calls InitializeComponent first, as WinForms designer forms require, so the controls above
    ''' are set up before anything else uses them.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    'フォームがコンポーネントの一覧をクリーンアップするために dispose をオーバーライドします。
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Managed components are released only when disposing is True, meaning Dispose was called
        ' explicitly rather than from finalization.
        If disposing Then
            ' The guard covers the case where components was never assigned.
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        ' The base call runs whether or not disposing is True, so the form's own resources are
        ' always released.
        MyBase.Dispose(disposing)
    End Sub
End Class
