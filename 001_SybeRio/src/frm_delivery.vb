' Designer half of a partial Windows Forms class that declares the screen's controls and manages
' their disposal. The fields cover estimate labels, a status combo box, and two grids. Each grid
' has edit and delete button columns, text columns, and sequence-number and business-code columns.
' The constructor only runs InitializeComponent. The public select_business_cd field is the one
' value a caller hands in, and it must be assigned after construction.
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frm_delivery
    Inherits System.Windows.Forms.Form

    <System.Diagnostics.DebuggerNonUserCode()> _
    Public Sub New()
        InitializeComponent()
    End Sub

    'フォームがコンポーネントの一覧をクリーンアップするために dispose をオーバーライドします。
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Only an explicit Dispose (disposing True) releases the component container, and the
        ' Nothing check covers forms where no component was ever put in the container.
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        ' The base form's cleanup runs whether disposal is explicit or comes from finalization, so
        ' it sits outside the If.
        MyBase.Dispose(disposing)
    End Sub

    'Windows フォーム デザイナーで必要です。
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' These labels are declared as plain fields, so they show estimate figures and dates only when
    ''' other code assigns their Text.
    ''' </summary>
    Friend WithEvents lbl_estimator As System.Windows.Forms.Label
    Friend WithEvents lbl_estimate_date As System.Windows.Forms.Label
    Friend WithEvents lbl_order_expected_date As System.Windows.Forms.Label
    Friend WithEvents lbl_completion_expected_date As System.Windows.Forms.Label
    Friend WithEvents lbl_construction_name As System.Windows.Forms.Label
    Friend WithEvents lbl_estimate_gross_margin_rate As System.Windows.Forms.Label
    Friend WithEvents lbl_estimate_gross_margin As System.Windows.Forms.Label
    Friend WithEvents lbl_estimate_cost As System.Windows.Forms.Label
    Friend WithEvents lbl_estimate_money As System.Windows.Forms.Label
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents cmb_status As System.Windows.Forms.ComboBox
    Friend WithEvents GroupBox5 As System.Windows.Forms.GroupBox
    ''' <summary>
    ''' The appliance and trader grids are built the same way: edit and delete button columns first,
    ''' then display text columns, then sequence-number and business-code columns.
    ''' </summary>
    Friend WithEvents dg_appliance As System.Windows.Forms.DataGridView
    Friend WithEvents btn_appliance_new As System.Windows.Forms.Button
    Friend WithEvents GroupBox6 As System.Windows.Forms.GroupBox
    Friend WithEvents dg_trader As System.Windows.Forms.DataGridView
    Friend WithEvents btn_cooperation_new As System.Windows.Forms.Button
    Friend WithEvents col_appliance_edit As System.Windows.Forms.DataGridViewButtonColumn
    Friend WithEvents col_appliance_del As System.Windows.Forms.DataGridViewButtonColumn
    Friend WithEvents Column3 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column4 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents col_appliance_name As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column6 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column7 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents col_appliance_sequence_num As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents col_appliance_business_cd As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents col_trader_edit As System.Windows.Forms.DataGridViewButtonColumn
    Friend WithEvents col_trader_del As System.Windows.Forms.DataGridViewButtonColumn
    Friend WithEvents col_trader_construction_name As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents col_trader_gyousyu As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents col_trader_subcontractor_name As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents col_trader_phone As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents col_trader_sequence_num As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents col_trader_business_cd As System.Windows.Forms.DataGridViewTextBoxColumn

    '商談番号の設定
    Public select_business_cd As String

End Class
