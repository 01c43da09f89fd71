' Windows Forms designer half of a provisional registration form for an analysis record. Dispose
' releases the designer's component container, and the constructor builds the controls. The
' controls are date pickers split into year, month and day combo boxes, LimitTextBox amount
' fields, and labels. A region of public fields holds the record's values, all text except the
' integer ID and a scroll row index.
Imports System.Data.OleDb

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frm_Analysis_provisional_regist
    Inherits System.Windows.Forms.Form

    'フォームがコンポーネントの一覧をクリーンアップするために dispose をオーバーライドします。
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Components are released only on an explicit Dispose (disposing True), never from the
        ' finalizer path; the Nothing check covers a form whose container was never created.
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        ' The base call runs in every case, so the form's own window resources are released even
        ' when no component container exists.
        MyBase.Dispose(disposing)
    End Sub

    'Windows フォーム デザイナーで必要です。
    Private components As System.ComponentModel.IContainer

    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents Label17 As System.Windows.Forms.Label
    ''' <summary>
    ''' The order date is entered as three separate combo boxes (day, month, year), not as one date
    ''' control.
    ''' </summary>
    Friend WithEvents cmb_order_day As System.Windows.Forms.ComboBox
    Friend WithEvents cmb_order_month As System.Windows.Forms.ComboBox
    Friend WithEvents cmb_order_year As System.Windows.Forms.ComboBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label14 As System.Windows.Forms.Label
    ''' <summary>
    ''' The receptionist date uses the same three-combo layout as the order date.
    ''' </summary>
    Friend WithEvents cmb_receptionist_day As System.Windows.Forms.ComboBox
    Friend WithEvents cmb_receptionist_month As System.Windows.Forms.ComboBox
    Friend WithEvents cmb_receptionist_year As System.Windows.Forms.ComboBox
    Friend WithEvents Label63 As System.Windows.Forms.Label
    ''' <summary>
    ''' LimitTextBox is unqualified here yet resolves to the same type as SybeRio.LimitTextBox,
    ''' because the class is declared inside the SybeRio namespace.
    ''' </summary>
    Friend WithEvents txt_last_cost As LimitTextBox
    Friend WithEvents Label64 As System.Windows.Forms.Label
    Friend WithEvents Label67 As System.Windows.Forms.Label
    ''' <summary>
    ''' The amount and cost inputs are LimitTextBox controls, while the matching public fields
    ''' (LAST_ORDER_MONEY, COST) are declared as String, not numbers.
    ''' </summary>
    Friend WithEvents txt_last_order_money As LimitTextBox
    Friend WithEvents Label61 As Label
    Friend WithEvents txt_cost As LimitTextBox
    Friend WithEvents Label24 As Label
    Friend WithEvents Label22 As Label
    Friend WithEvents txt_order_money As LimitTextBox
    Friend WithEvents Label68 As Label
    Friend WithEvents cmb_bui As ComboBox

#Region "項目宣言部分"
    ''' <summary>ID</summary>
    ''' <remarks></remarks>
    Public ID As Integer

    ''' <summary>受付日</summary>
    ''' <remarks></remarks>
    Public RECEPTIONIST_DATE As String

    ''' <summary>氏名</summary>
    ''' <remarks></remarks>
    Public CUST_NAME As String


    ''' <summary>
    ''' Every field in this region is plain public storage; assigning one raises no event and
    ''' changes no control by itself.
    ''' </summary>
    Public CUST_NAME_KANA As String
    ''' <summary>郵便番号</summary>
    ''' <remarks></remarks>
    Public ZIP_CODE As String

    ''' <summary>住所1</summary>
    ''' <remarks></remarks>
    Public ADDRESS1 As String

    ''' <summary>住所2</summary>
    ''' <remarks></remarks>
    Public ADDRESS2 As String

    ''' <summary>電話番号</summary>
    ''' <remarks></remarks>
    Public PHONE As String

    ''' <summary>工事名</summary>
    ''' <remarks></remarks>
    Public CONSTRUCTION_NAME As String

    ''' <summary>住宅会社名</summary>
    ''' <remarks></remarks>
    Public JNK_NAME As String

    ''' <summary>工事店会社名</summary>
    ''' <remarks></remarks>
    Public KJT_NAME As String

    ''' <summary>物件名</summary>
    ''' <remarks></remarks>
    Public BUI_NAME As String

    ''' <summary>前回受注金額</summary>
    ''' <remarks></remarks>
    Public LAST_ORDER_MONEY As String

    ''' <summary>原価</summary>
    ''' <remarks></remarks>
    Public COST As String

    ''' <summary>納品希望日</summary>
    ''' <remarks></remarks>
    Public DELIVERY_DATE As String

    ''' <summary>受付者</summary>
    ''' <remarks></remarks>
    Public RECEPTIONIST_NAME As String

    ''' <summary>前画面で選択されていた行位置を記憶する変数</summary>
    ''' <remarks></remarks>
    Public first_displayed_scrolling_row_index As Integer

#End Region

    ''' <summary>
    ''' InitializeComponent is the only step here, so every public data field keeps its default (0
    ''' or Nothing) until a caller assigns it.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()> _
    Public Sub New()
        InitializeComponent()
    End Sub

End Class
