' Declares the fields and controls of a Windows Forms window that selects data to import. Radio
' buttons pick tables, a text box and two buttons deal with a directory or file, and a second pair
' of radio buttons goes with the string codes "1" (skip) and "2" (overwrite). Fields hold a read
' count, a total count, the program's assembly and version data. The constructor must build the
' controls before anything uses them, and Dispose frees the components container before the base
' form disposes itself.
Imports System.Data.OleDb
Imports System.Reflection
Imports System.Security.Cryptography

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' 読込項目数
    ''' </summary>
    ''' <remarks></remarks>
    Private mProcCount As Integer = 0

    ''' <summary>
    ''' 全項目数
    ''' </summary>
    ''' <remarks></remarks>
    Private mAllCount As Integer

    ''' <summary>
    ''' 自身のAssemblyデータ
    ''' </summary>
    ''' <remarks></remarks>
    Private mAsm As Assembly

    ''' <summary>
    ''' ファイルバージョン情報
    ''' </summary>
    ''' <remarks></remarks>
    Private mSysVer As Version

    ''' <summary>
    ''' バージョン文字列
    ''' </summary>
    ''' <remarks></remarks>
    Private mVer As String

    ''' <summary>
    ''' Processing-type codes are strings, so any comparison must be made against the text "1" or
    ''' "2", not against the numbers 1 and 2.
    ''' </summary>
    Private Const IMPORT_PROC_TYPE_SKIP As String = "1"
    Private Const IMPORT_PROC_TYPE_OVERWRITE As String = "2"

    ''' <summary>
    ''' InitializeComponent creates every WithEvents control below, so any code added to this
    ''' constructor that touches a control must come after this call, or the control is still
    ''' Nothing.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    'フォームがコンポーネントの一覧をクリーンアップするために dispose をオーバーライドします。
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The Finally block makes MyBase.Dispose run even if disposing the components container
        ' throws.
        Try
            ' components stays Nothing when the designer registered no components. On a finalizer
            ' path (disposing False), managed objects are left untouched.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            ' The base Form call releases the form's own resources; skipping it would leak them.
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Windows フォーム デザイナーで必要です。
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' WithEvents lets handlers bind to these controls through Handles clauses, and Friend makes
    ''' them reachable from other code in the same assembly.
    ''' </summary>
    Friend WithEvents rb_tbl_mst_persons_target As System.Windows.Forms.RadioButton
    Friend WithEvents rb_tbl_mst_product As System.Windows.Forms.RadioButton
    Friend WithEvents rb_tbl_mst_rank As System.Windows.Forms.RadioButton
    Friend WithEvents rb_tbl_mst_subcontractor As System.Windows.Forms.RadioButton
    Friend WithEvents rb_tbl_mst_person As System.Windows.Forms.RadioButton
    Friend WithEvents rb_tbl_mst_group As System.Windows.Forms.RadioButton
    Friend WithEvents rb_tbl_mst_company As System.Windows.Forms.RadioButton
    Friend WithEvents rb_tbl_mst_user As System.Windows.Forms.RadioButton
    Friend WithEvents grp_import2 As System.Windows.Forms.GroupBox
    Friend WithEvents rb_nothing2 As System.Windows.Forms.RadioButton
    Friend WithEvents rb_cus_house As System.Windows.Forms.RadioButton
    Friend WithEvents grp_import3 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox4 As System.Windows.Forms.GroupBox
    Friend WithEvents rb_tbl_business5 As System.Windows.Forms.RadioButton
    Friend WithEvents rb_tbl_business4 As System.Windows.Forms.RadioButton
    Friend WithEvents rb_tbl_business3 As System.Windows.Forms.RadioButton
    Friend WithEvents rb_tbl_business2 As System.Windows.Forms.RadioButton
    Friend WithEvents rb_tbl_business1 As System.Windows.Forms.RadioButton
    Friend WithEvents rb_nothing3 As System.Windows.Forms.RadioButton
    Friend WithEvents rb_tbl_introducer As System.Windows.Forms.RadioButton
    Friend WithEvents rb_tbl_customer_pet As System.Windows.Forms.RadioButton
    Friend WithEvents rb_tbl_customer_family As System.Windows.Forms.RadioButton
    Friend WithEvents rb_tbl_job As System.Windows.Forms.RadioButton
    Friend WithEvents Label34 As System.Windows.Forms.Label
    Friend WithEvents GroupBox5 As System.Windows.Forms.GroupBox
    Friend WithEvents Label36 As System.Windows.Forms.Label
    Friend WithEvents rb_tbl_diagnosis As System.Windows.Forms.RadioButton
    Friend WithEvents rb_tbl_customer_history As System.Windows.Forms.RadioButton
    Friend WithEvents Label35 As System.Windows.Forms.Label
    Friend WithEvents Label37 As System.Windows.Forms.Label
    Friend WithEvents rb_tbl_subcontractor As System.Windows.Forms.RadioButton
    Friend WithEvents rb_tbl_appliance As System.Windows.Forms.RadioButton
    Friend WithEvents rb_tbl_file As System.Windows.Forms.RadioButton
    Friend WithEvents rb_tbl_memo As System.Windows.Forms.RadioButton
    ''' <summary>
    ''' btn_set_file and btn_set_dir sit beside TxtDir, the text box that holds the path shown on
    ''' the form.
    ''' </summary>
    Friend WithEvents btn_set_file As System.Windows.Forms.Button
    Friend WithEvents btn_set_dir As System.Windows.Forms.Button
    Friend WithEvents TxtDir As System.Windows.Forms.TextBox
    Friend WithEvents Label38 As System.Windows.Forms.Label
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Panel3 As System.Windows.Forms.Panel
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents Panel5 As System.Windows.Forms.Panel
    Friend WithEvents Panel4 As System.Windows.Forms.Panel
    Friend WithEvents Panel6 As System.Windows.Forms.Panel
    Friend WithEvents Panel7 As System.Windows.Forms.Panel
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    ''' <summary>
    ''' These two radio buttons form a pair. In their shared container only one can be checked at a
    ''' time, so exactly one processing type is chosen once either is set.
    ''' </summary>
    Friend WithEvents rb_data_proc_type_2 As System.Windows.Forms.RadioButton
    Friend WithEvents rb_data_proc_type_1 As System.Windows.Forms.RadioButton
    Friend WithEvents Label33 As System.Windows.Forms.Label
    Friend WithEvents Label40 As System.Windows.Forms.Label
    Friend WithEvents Label39 As System.Windows.Forms.Label
    Friend WithEvents Label41 As System.Windows.Forms.Label

End Class
