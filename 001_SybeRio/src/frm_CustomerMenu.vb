Imports SybeRio.MainWindow
Imports System.ComponentModel
Imports System.Reflection

''' <summary>
''' Menu form with three buttons: top, customer registration and customer search. Each handler works
''' through the MDI parent: it resets or fills the target form the parent holds, then asks the
''' parent to switch to that form.
''' </summary>
Public Class frm_CustomerMenu

    ''' <summary>
    ''' MyBase.New runs first so the base form exists before the designer builds the controls.
    ''' </summary>
    Public Sub New()
        MyBase.New()

        'この呼び出しは、Windows フォーム デザイナで必要です。
        InitializeComponent()

    End Sub

#Region "【顧客管理】ボタンイベント"

    '------------------------------------------------------------------------------
    '機能：【トップへ】ボタンイベント
    '
    '引数：sender       イベント発生元オブジェクト
    '    ：e            イベント引数
    '
    '戻値：なし
    '
    '履歴：V1.00　2006/11/13　新規作成
    '------------------------------------------------------------------------------
    Private Sub btn_top_to_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_top_to.Click

        'ログ用インスタンス
        Dim log As clsLog

        ' Every exception here is written to the error log and shown in a message dialog. End then
        ' stops the whole application instead of returning to the menu.
        Try

            'トップ画面へ
            Dim main As MainWindow = Me.MdiParent
            ' Me.MdiParent is converted implicitly to MainWindow; if that conversion or the call
            ' fails, control goes to the Catch block below.
            main.Event_topへ()

        Catch ex As Exception
            'ログ出力
            log = New clsLog
            ' The message and stack trace are joined with a line break so the log holds both in
            ' one entry.
            log.outErrLog(ex.Message & ControlChars.CrLf & ex.StackTrace)

            'DB障害メッセージ表示
            ErrMsgDialog_2(getErrMsg("90001", ex))
            End

        End Try

    End Sub

    '------------------------------------------------------------------------------
    '機能：【顧客登録】ボタンイベント
    '
    '引数：sender       イベント発生元オブジェクト
    '    ：e            イベント引数
    '
    '戻値：なし
    '
    '履歴：V1.00　2006/11/13　新規作成
    '------------------------------------------------------------------------------
    Private Sub btn_customer_regist_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_customer_regist.Click

        ' The handler resets the registration form, reloads every list it shows, and only then
        ' switches to it, so the form never appears with stale input.
        Dim clsCmnName As clsCommonName   '共通名
        Dim cmb_box As ComboBox           '共通用コンボボックス
        Dim ds As DataSet                 '顧客属性名取得用
        Dim main As MainWindow
        Dim int As Integer

        'ログ用インスタンス
        Dim log As clsLog

        Try
            'メニューに基付いてフォームに入力されているデータをクリアする
            main = MdiParent
            ' Only controls placed directly in the group box are visited; controls inside nested
            ' containers keep their values.
            For Each cntl As Control In main.frmCustomerRegist.grp_customer.Controls
                If TypeOf cntl Is TextBox Then
                    cntl.Text = ""
                End If
                ' A combo box with items ends on its first item, not blank, because SelectedIndex
                ' 0 is set after the text is cleared.
                If TypeOf cntl Is ComboBox Then
                    cmb_box = DirectCast(cntl, ComboBox)
                    cmb_box.Text = ""
                    If cmb_box.Items.Count > 0 Then
                        cmb_box.SelectedIndex = 0
                    End If
                End If
            Next

            ' The job group gets the same reset, so both groups start from the same state.
            For Each cntl As Control In main.frmCustomerRegist.grp_job.Controls
                If TypeOf cntl Is TextBox Then
                    cntl.Text = ""
                End If
                If TypeOf cntl Is ComboBox Then
                    cmb_box = DirectCast(cntl, ComboBox)
                    cmb_box.Text = ""
                    If cmb_box.Items.Count > 0 Then
                        cmb_box.SelectedIndex = 0
                    End If
                End If
            Next

            clsCmnName = New clsCommonName

            '職業名称をセットする
            main.frmCustomerRegist.cmb_job.DataSource = clsCmnName.getOccupation.Tables(0)
            ' The bound table must contain a NAME column, or the list shows no readable text.
            main.frmCustomerRegist.cmb_job.DisplayMember = "NAME"

            '作成年リストをセットする
            main.frmCustomerRegist.cmb_year.Items.Clear()
            ' The blank first entry lets the user leave the year unset.
            main.frmCustomerRegist.cmb_year.Items.Add("")
            main.frmCustomerRegist.cmb_year.Text = ""
            ' Years run downward from the current year plus ADD_YEAR to START_YEAR. For example,
            ' with ADD_YEAR 1 and START_YEAR two below the current year, four years follow the
            ' blank. If START_YEAR is above the first value, no years are added.
            For int = Now.Year + ADD_YEAR To START_YEAR Step -1
                main.frmCustomerRegist.cmb_year.Items.Add(int)
            Next

            'ランクリストをセットする
            main.frmCustomerRegist.cmb_cus_rank.DataSource = selectCustomerRank_sp().Tables(0)
            ' RANK_NAME must be a column of the rank table for the names to display.
            main.frmCustomerRegist.cmb_cus_rank.DisplayMember = "RANK_NAME"

            '属性１, ２, ３をセットする
            ds = selectCustomerAttribute("")
            ' With no attribute rows, the three labels keep whatever text they already had.
            If ds.Tables(0).Rows.Count > 0 Then
                For int = 0 To ds.Tables(0).Rows.Count - 1
                    ' ATTRIBUTE_KEY picks which of the three labels gets the name from column 0.
                    ' Other keys are ignored, and if a key appears twice the later row wins. A
                    ' null key makes CInt throw, which ends in the Catch.
                    Select Case CInt(ds.Tables(0).Rows(int).Item("ATTRIBUTE_KEY"))
                        Case 1
                            'lbl_attributeに属性名を表示する
                            main.frmCustomerRegist.lbl_attribute.Text = ds.Tables(0).Rows(int).Item(0)
                        Case 2
                            'lbl_attribute1に属性名を表示する
                            main.frmCustomerRegist.lbl_attribute1.Text = ds.Tables(0).Rows(int).Item(0)
                        Case 3
                            'lbl_attribute2に属性名を表示する
                            main.frmCustomerRegist.lbl_attribute2.Text = ds.Tables(0).Rows(int).Item(0)
                    End Select
                Next
            End If

            'メニュー直接起動した時のDataGridView_SelectionChanged動作を保証
            main.frmCustomerRegist.cmb_salesman.DataSource = getPersonList_sp().Tables(0)
            main.frmCustomerRegist.cmb_salesman.DisplayMember = "NAME"
            ' ValueMember lets SelectedValue return the PERSON_CD code while the list shows NAME.
            main.frmCustomerRegist.cmb_salesman.ValueMember = "PERSON_CD"

            '【顧客登録】へ
            main.Event_顧客の登録フォーム()

        Catch ex As Exception
            'ログ出力
            log = New clsLog
            log.outErrLog(ex.Message & ControlChars.CrLf & ex.StackTrace)

            'DB障害メッセージ表示
            ErrMsgDialog_2(getErrMsg("90001", ex))
            End
        End Try

    End Sub

    '------------------------------------------------------------------------------
    '機能：【顧客検索】ボタンイベント
    '
    '引数：sender       イベント発生元オブジェクト
    '    ：e            イベント引数
    '
    '戻値：なし
    '
    '履歴：V1.00　2006/11/13　新規作成
    '------------------------------------------------------------------------------
    Private Sub btn_customer_search_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_customer_search.Click

        ' The search form only has its inputs reset before the switch; no lists are reloaded here.
        Dim cmb_box As ComboBox         '共通用コンボボックス
        Dim main As MainWindow

        'ログ用インスタンス
        Dim log As clsLog

        Try
            'メニューに基付いてフォームに入力されているデータをクリアする
            main = MdiParent
            ' As on the registration form, only direct children of grp_search_1 are reset, with
            ' combo boxes ending on their first item.
            For Each cntl As Control In main.frmCustomerSearch.grp_search_1.Controls
                If TypeOf cntl Is TextBox Then
                    cntl.Text = ""
                End If
                If TypeOf cntl Is ComboBox Then
                    cmb_box = DirectCast(cntl, ComboBox)
                    cmb_box.Text = ""
                    If cmb_box.Items.Count > 0 Then
                        cmb_box.SelectedIndex = 0
                    End If
                End If
            Next
            ' These two combo boxes get only their text emptied here; their selected index is not
            ' changed by these lines.
            main.frmCustomerSearch.cmb_cus_rank.Text = ""
            main.frmCustomerSearch.cmb_attribute.Text = ""

            '【顧客検索】へ
            main.Event_検索メニューへ()

        Catch ex As Exception
            'ログ出力
            log = New clsLog
            log.outErrLog(ex.Message & ControlChars.CrLf & ex.StackTrace)

            'DB障害メッセージ表示
            ErrMsgDialog_2(getErrMsg("90001", ex))
            End

        End Try


    End Sub

#End Region

End Class

''' <summary>
''' Because usage is limited to properties, this attribute can only decorate properties. It stores
''' the text to show in place of the property name.
''' </summary>
<AttributeUsage(AttributeTargets.Property)> _
Friend Class PropertyDisplayNameAttribute
    Inherits Attribute

    Private myPropertyDisplayName As String

    Public Sub New(ByVal name As String)
        myPropertyDisplayName = name
    End Sub

    Public ReadOnly Property PropertyDisplayName() As String
        Get
            Return myPropertyDisplayName
        End Get
    End Property

End Class

''' <summary>
''' When a caller such as a property grid asks for properties, each property of the instance is
''' wrapped in PropertyDisplayPropertyDescriptor so its display name can be replaced.
''' </summary>
Public Class PropertyDisplayConverter
    Inherits TypeConverter

    Public Overrides Function GetProperties(ByVal context As ITypeDescriptorContext, ByVal instance As Object, ByVal filters() As Attribute) As PropertyDescriptorCollection
        Dim newProps As New PropertyDescriptorCollection(Nothing)
        Dim oneProp As PropertyDescriptor
        ' Passing True ignores any custom type descriptor on the instance, so the plain property
        ' set, narrowed by filters, is the one wrapped.
        Dim baseProps As PropertyDescriptorCollection = TypeDescriptor.GetProperties(instance, filters, True)
        For Each oneProp In baseProps
            newProps.Add(New PropertyDisplayPropertyDescriptor(oneProp))
        Next
        Return newProps
    End Function

    ''' <summary>
    ''' Returning True tells callers that GetProperties above should be used.
    ''' </summary>
    Public Overrides Function GetPropertiesSupported(ByVal context As ITypeDescriptorContext) As Boolean
        Return True
    End Function

End Class

''' <summary>
''' Forwards every member to the wrapped descriptor except DisplayName, which can come from
''' PropertyDisplayNameAttribute.
''' </summary>
Public Class PropertyDisplayPropertyDescriptor
    Inherits PropertyDescriptor

    Private oneProperty As PropertyDescriptor

    Public Sub New(ByVal desc As PropertyDescriptor)
        ' The base constructor copies the name and attributes of the wrapped descriptor, and the
        ' field keeps it for forwarding.
        MyBase.New(desc)
        oneProperty = desc
    End Sub

    Public Overrides Function CanResetValue(ByVal component As Object) As Boolean
        Return oneProperty.CanResetValue(component)
    End Function

    Public Overrides ReadOnly Property ComponentType() As Type
        Get
            Return oneProperty.ComponentType
        End Get
    End Property

    Public Overrides Function GetValue(ByVal component As Object) As Object
        Return oneProperty.GetValue(component)
    End Function

    Public Overrides ReadOnly Property Description() As String
        Get
            Return oneProperty.Description
        End Get
    End Property

    Public Overrides ReadOnly Property Category() As String
        Get
            Return oneProperty.Category
        End Get
    End Property

    Public Overrides ReadOnly Property IsReadOnly() As Boolean
        Get
            Return oneProperty.IsReadOnly
        End Get
    End Property

    Public Overrides Sub ResetValue(ByVal component As Object)
        oneProperty.ResetValue(component)
    End Sub

    Public Overrides Function ShouldSerializeValue(ByVal component As Object) As Boolean
        Return oneProperty.ShouldSerializeValue(component)
    End Function

    Public Overrides Sub SetValue(ByVal component As Object, ByVal value As Object)
        oneProperty.SetValue(component, value)
    End Sub

    Public Overrides ReadOnly Property PropertyType() As Type
        Get
            Return oneProperty.PropertyType
        End Get
    End Property

    Public Overrides ReadOnly Property DisplayName() As String
        Get
            Dim attr As PropertyDisplayNameAttribute = CType(oneProperty.Attributes(GetType(PropertyDisplayNameAttribute)), PropertyDisplayNameAttribute)
            ' When the attribute is present its text is shown; otherwise the wrapped descriptor's
            ' own display name is used.
            If attr IsNot Nothing Then
                Return attr.PropertyDisplayName
            Else
                Return oneProperty.DisplayName
            End If
        End Get
    End Property

End Class
