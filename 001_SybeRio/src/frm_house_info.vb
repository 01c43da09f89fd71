' A Windows Forms partial class for house information, holding a group box, a tab control with
' trader, diagnosis and appliance pages, text boxes for object name and two address lines, several
' buttons and labels. Four public string fields keep the customer code, house code, customer name
' and representative phone from the previous search. The constructor calls InitializeComponent,
' and Dispose releases the components container before handing off to the base form.
Partial Public Class frm_house_info
    Inherits System.Windows.Forms.Form

    'Windows フォーム デザイナで必要です。
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Being WithEvents, these fields can carry Handles clauses, and assigning a new control to one
    ''' moves those handlers from the old control to the new one.
    ''' </summary>
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents grp_house As System.Windows.Forms.GroupBox
    Friend WithEvents tab_trader As System.Windows.Forms.TabPage
    Friend WithEvents tab_diagnosis As System.Windows.Forms.TabPage
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents tab_appliance As System.Windows.Forms.TabPage
    Friend WithEvents Label27 As System.Windows.Forms.Label
    Friend WithEvents Label28 As System.Windows.Forms.Label
    Friend WithEvents Label29 As System.Windows.Forms.Label
    Friend WithEvents Label30 As System.Windows.Forms.Label
    Friend WithEvents Label39 As System.Windows.Forms.Label
    Friend WithEvents Label48 As System.Windows.Forms.Label
    Friend WithEvents tab_house As System.Windows.Forms.TabControl
    Friend WithEvents btn_house_cancel As System.Windows.Forms.Button
    Friend WithEvents btn_house_modify As System.Windows.Forms.Button
    Friend WithEvents btn_house_edit As System.Windows.Forms.Button
    Friend WithEvents txt_address2 As System.Windows.Forms.TextBox
    Friend WithEvents txt_address As System.Windows.Forms.TextBox
    Friend WithEvents txt_object_name As System.Windows.Forms.TextBox
    Friend WithEvents btn_house_regist As System.Windows.Forms.Button

    '前回検索した項目
    '顧客コード
    Public select_customer_cd As String
    '住宅コード
    Public select_house_cd As String
    '顧客名
    Public select_customer_name As String
    '代表電話
    Public select_customer_tel As String

    ''' <summary>
    ''' The constructor never sets the public select_ fields, so they stay Nothing until a caller
    ''' assigns them.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    'フォームがコンポーネントの一覧をクリーンアップするために dispose をオーバーライドします。
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' disposing is True only on an explicit Dispose call, so the finalizer path skips managed
        ' objects such as components.
        If disposing Then
            ' components is Nothing when the form has no container-owned components, so this check
            ' prevents a null reference.
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        ' The base call runs whether or not disposing is True, so the form's own resources are
        ' released on both paths.
        MyBase.Dispose(disposing)
    End Sub

End Class
