''' <summary>
''' Provides the main window that hosts every other screen as a full-size child and switches between
''' them. Each navigation method hides the currently active child, makes the target form a child of
''' this window in normal state, shows it, stretches it to this window's size less fixed offsets,
''' pins it to the top-left corner, and sets this window's title to the screen name plus
''' getVersionInfo(). The screen instances are fields created with this window, so a form that is
''' hidden keeps its state until it is shown again. The login form follows a different path: it is
''' closed after a successful login and rebuilt by Event_ログイン画面へ when it has been disposed. Resize
''' keeps only the active child fitted, and Closing asks the user to confirm before the application
''' exits.
''' </summary>
Public Class MainWindow

    Public Sub New()
        MyBase.New()

        'この呼び出しは Windows フォーム デザイナで必要です。
        InitializeComponent()

        'InitializeComponent() 呼び出しの後で初期化処理を追加します。

    End Sub

    ''' <summary>
    ''' Each screen is created once, when this window is constructed, and the same instance is
    ''' reused on every visit. The login screen is closed after a successful login and is created
    ''' again when it is next shown. Any other screen that gets closed instead of hidden cannot be
    ''' shown again through these fields.
    ''' </summary>
    Public frmLogin As New frm_Login                            '初期画面（ログイン画面)
    ''' <summary>
    ''' Shown by Event_login right after a successful login and again by Event_topへ. Unlike the
    ''' login form it is only ever hidden, so the same instance and its state persist.
    ''' </summary>
    Public frmTop As New frm_Top                                'トップメニュー
    ''' <summary>
    ''' Event_検索メニューへ does not use this field. It works on the object reached through the type name
    ''' frm_SearchMenu, so any state set on this field does not appear on the search menu that
    ''' method shows.
    ''' </summary>
    Public frmSearchMenu As New frm_SearchMenu                  '顧客情報検索メニュー
    Public frmCustomerMenu As New frm_CustomerMenu              '顧客管理メニュー
    Public frmCustomerRegist As New frm_customer_regist         '顧客情報登録
    Public frmCustomerConfirem As New frm_customer_confirem     '顧客情報登録確認
    Public frmCustomerSearch As New frm_customer_search         '顧客一覧（顧客の一発検索)
    Public frmCustomerDelete As New frm_customer_delete         '顧客一覧（顧客の削除)
    Public frmSearchCondition As New frm_search_condition      '顧客の条件検索
    Public frmSystemMenu As New frm_system_menu                 'システム管理メニュー
    Public frmCustomerInfo As New frm_customer_info             '顧客マスタ個別表示
    Public frmHouseInfo As New frm_house_info                   '物件基本情報登録
    Public frmOwnCompany As New frm_Own_Company                 '自社情報マスタ管理
    Public frmSubcontractor As New frm_subcontractor            '協力業者管理
    Public frmCharge_info As New frm_charge_info                '担当者情報管理
    Public frmZipManager As New frm_zip_manager                 '住所・郵便番号管理
    Public frmProductManager As New frm_product_manager         '商品情報管理
    Public frmRankManager As New frm_rank_manager               'ランクマスタ管理
    Public frmGroupManager As New frm_group_manager             'グループマスタ管理
    Public frmUserManager As New frm_user_manager               'ユーザ管理
    Public frmTargetManager As New frm_target_manager           '担当者目標管理
    Public frmNameManager As New frm_name_manager               '名称マスタ管理
    Public frmJournalManager As New frm_journal_manager         'ジャーナル管理
    ''' <summary>
    ''' The field name starts with "from", not "frm". Use it as it stands; Event_営業情報メニューへ refers to
    ''' it by this name.
    ''' </summary>
    Public fromBusinessMenu As New from_business_menu           '営業情報管理メニュー
    Public frmInquiryNew As New frm_inquiry_new                 '引合情報登録
    Public frmBusinessList As New frm_business_list             '営業情報一覧
    Public frmAnalysis As New frm_Analysis                      '営業情報分析出力
    Public frmAnalysisProvisionalList As New frm_Analysis_provisional_list                      '分析対象追加データ一覧
    Public frmAnalysisProvisionalRegist As New frm_Analysis_provisional_regist                  '営業情報登録（分析データ本登録）
    Public frmLayerSample As New frm_layer_sample               'サンプル層別事例
    ''' <summary>
    ''' Event_RFM分析層別一覧フォーム fills this form's param_ members before each visit, so its contents
    ''' depend on the last call to that method.
    ''' </summary>
    Public frmCustomerLayerSample As New frm_customer_layer_sample                  ' RFM分析 層別一覧

    ''' <summary>
    ''' Every screen is sized to this window minus these two values. For example, a 1024 x 768 main
    ''' window gives a child of 1012 x 715. Changing either value changes every screen and the
    ''' Resize handler together.
    ''' </summary>
    Const OFFSET_WIDTH As Integer = 12
    Const OFFSET_HEIGHT As Integer = 53

    '================================
    '初期表示
    '================================
    Private Sub MainWindow_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' At startup no child exists yet, so nothing is hidden here. The bounds are set before
        ' Show, whereas the navigation methods set them after Show.
        With frmLogin
            .MdiParent = Me
            .WindowState = FormWindowState.Normal
            .Width = Me.Width - OFFSET_WIDTH
            .Height = Me.Height - OFFSET_HEIGHT
            .Top = 0
            .Left = 0
        End With
        ' The startup title is a fixed string without getVersionInfo(). The version only appears
        ' once a navigation method sets the title.
        With Me
            .Text = "お客様情報管理ソフト"
        End With
        ' Update forces the login form to repaint immediately instead of waiting for the message
        ' loop, so it appears fully drawn while Load is still running.
        frmLogin.Show()
        frmLogin.Update()
    End Sub

    '================================
    'ログイン画面へイベント
    '================================
    Public Sub Event_ログイン画面へ()
        ' Event_login closes the login form, which disposes it. Showing a disposed form would
        ' throw, so a fresh instance is built and stored back into the field before it is used.
        If frmLogin.IsDisposed Then
            frmLogin = New frm_Login
        End If
        ' This method does not hide the active child. Any screen visible when it is called stays
        ' open behind the login form.
        With frmLogin
            .MdiParent = Me
            .WindowState = FormWindowState.Normal
            ' WindowState is forced to Normal before Show so that the explicit Width, Height, Top
            ' and Left assigned afterwards take effect, which they would not on a maximized child.
            .Show()
            .Width = Me.Width - OFFSET_WIDTH
            .Height = Me.Height - OFFSET_HEIGHT
            .Top = 0
            .Left = 0
        End With
        With Me
            ' The title joins the screen name, three full-width spaces and getVersionInfo(). Every
            ' other navigation method except Load follows the same pattern.
            .Text = "ログイン画面" & "　　　" & getVersionInfo()
        End With
        frmLogin.Update()
    End Sub

    '================================
    'ログイン成功後イベント
    '================================
    Public Sub Event_login()
        ' The login form is not hidden first. The top menu is shown over it, and the login form is
        ' then closed at the end of this method.
        With frmTop
            .MdiParent = Me
            .WindowState = FormWindowState.Normal
            .Show()
            .Width = Me.Width - OFFSET_WIDTH
            .Height = Me.Height - OFFSET_HEIGHT
            .Top = 0
            .Left = 0
        End With
        With Me
            .Text = "トップメニュー" & "　　　" & getVersionInfo()
        End With
        frmTop.Update()
        ' Close comes last, after the top menu is already visible. The next visit to the login
        ' screen therefore goes through the IsDisposed check in Event_ログイン画面へ.
        frmLogin.Close()
    End Sub

    '================================
    'トップメニュー表示イベント
    '================================
    Public Sub Event_topへ()
        ' Hiding, not closing, keeps the outgoing screen's instance usable so its field can be
        ' shown again later. Once the child is hidden, the window no longer reports it as the
        ' active child.
        If Me.ActiveMdiChild() IsNot Nothing Then
            Me.ActiveMdiChild().Hide()
        End If
        With frmTop
            .MdiParent = Me
            .WindowState = FormWindowState.Normal
            .Show()
            .Width = Me.Width - OFFSET_WIDTH
            .Height = Me.Height - OFFSET_HEIGHT
            .Top = 0
            .Left = 0
        End With
        With Me
            .Text = "トップメニュー" & "　　　" & getVersionInfo()
        End With
        frmTop.Update()
    End Sub

    '================================
    '検索メニュー表示イベント
    '================================
    Public Sub Event_検索メニューへ()
        If Me.ActiveMdiChild() IsNot Nothing Then
            Me.ActiveMdiChild().Hide()
        End If
        ' This block and the Update call below use the type name frm_SearchMenu rather than the
        ' frmSearchMenu field, so they act on a different object from the one created with this
        ' window.
        With frm_SearchMenu
            .MdiParent = Me
            .WindowState = FormWindowState.Normal
            .Show()
            .Width = Me.Width - OFFSET_WIDTH
            .Height = Me.Height - OFFSET_HEIGHT
            .Top = 0
            .Left = 0
        End With
        With Me
            .Text = "顧客情報検索メニュー" & "　　　" & getVersionInfo()
        End With
        frm_SearchMenu.Update()
    End Sub

    '================================
    '顧客管理イベント
    '================================
    Public Sub Event_顧客情報管理へ()
        ' Same effect as Event_顧客情報管理: both hide the active child and show frmCustomerMenu with
        ' the same title. A change to one must be mirrored in the other to keep them alike.
        If Me.ActiveMdiChild() IsNot Nothing Then
            Me.ActiveMdiChild().Hide()
        End If
        With frmCustomerMenu
            .MdiParent = Me
            .WindowState = FormWindowState.Normal
            .Show()
            .Width = Me.Width - OFFSET_WIDTH
            .Height = Me.Height - OFFSET_HEIGHT
            .Top = 0
            .Left = 0
        End With
        With Me
            .Text = "顧客情報管理メニュー" & "　　　" & getVersionInfo()
        End With
        frmCustomerMenu.Update()
    End Sub

    '================================
    '顧客情報管理
    '================================
    Public Sub Event_顧客情報管理()
        ' Body identical to Event_顧客情報管理へ.
        If Me.ActiveMdiChild() IsNot Nothing Then
            Me.ActiveMdiChild().Hide()
        End If
        With frmCustomerMenu
            .MdiParent = Me
            .WindowState = FormWindowState.Normal
            .Show()
            .Width = Me.Width - OFFSET_WIDTH
            .Height = Me.Height - OFFSET_HEIGHT
            .Top = 0
            .Left = 0
        End With
        With Me
            .Text = "顧客情報管理メニュー" & "　　　" & getVersionInfo()
        End With
        frmCustomerMenu.Update()
    End Sub
    '================================
    'システム管理イベント
    '================================
    Public Sub Event_システム管理()
        ' Unlike the other navigation methods, this one captures the active child first and hides
        ' it only after the system menu is shown. The reference must be taken before Show, because
        ' Show makes frmSystemMenu the active child.
        Dim old As Form = Nothing
        If Me.ActiveMdiChild() IsNot Nothing Then
            old = Me.ActiveMdiChild()
        End If
        With frmSystemMenu
            .MdiParent = Me
            .WindowState = FormWindowState.Normal
            .Show()
            .Width = Me.Width - OFFSET_WIDTH
            .Height = Me.Height - OFFSET_HEIGHT
            .Top = 0
            .Left = 0
        End With
        With Me
            .Text = "システム管理メニュー" & "　　　" & getVersionInfo()
        End With
        frmSystemMenu.Update()

        ' old stays Nothing when no child was active, so this hide is skipped in that case.
        If old IsNot Nothing Then
            old.Hide()
        End If
    End Sub
    '================================
    '顧客登録機能イベント
    '================================
    Public Sub Event_顧客の登録フォーム()
        If Me.ActiveMdiChild() IsNot Nothing Then
            Me.ActiveMdiChild().Hide()
        End If
        With frmCustomerRegist
            .MdiParent = Me
            .WindowState = FormWindowState.Normal
            .Show()
            .Width = Me.Width - OFFSET_WIDTH
            .Height = Me.Height - OFFSET_HEIGHT
            .Top = 0
            .Left = 0
        End With
        With Me
            .Text = "顧客情報登録" & "　　　" & getVersionInfo()
        End With
        frmCustomerRegist.Update()
        ' Focus is set after Update so the name box receives input as soon as the registration
        ' screen appears.
        frmCustomerRegist.txt_name.Focus()
    End Sub

    '================================
    '顧客個別登録確認フォームイベント
    '================================
    Public Sub Event_顧客個別登録確認フォーム()
        If Me.ActiveMdiChild() IsNot Nothing Then
            Me.ActiveMdiChild().Hide()
        End If
        With frmCustomerConfirem
            .MdiParent = Me
            .WindowState = FormWindowState.Normal
            .Show()
            .Width = Me.Width - OFFSET_WIDTH
            .Height = Me.Height - OFFSET_HEIGHT
            .Top = 0
            .Left = 0
        End With
        With Me
            .Text = "顧客情報登録確認" & "　　　" & getVersionInfo()
        End With
        frmCustomerConfirem.Update()
    End Sub

    '================================
    '顧客一覧表示機能イベント
    '================================
    Public Sub Event_顧客の一発検索フォーム()
        If Me.ActiveMdiChild() IsNot Nothing Then
            Me.ActiveMdiChild().Hide()
        End If
        With frmCustomerSearch
            .MdiParent = Me
            .WindowState = FormWindowState.Normal
            .Show()
            .Width = Me.Width - OFFSET_WIDTH
            .Height = Me.Height - OFFSET_HEIGHT
            .Top = 0
            .Left = 0
        End With
        With Me
            .Text = "顧客情報一覧" & "　　　" & getVersionInfo()
        End With
        frmCustomerSearch.Update()
    End Sub

    '================================
    '顧客検索機能イベント(条件指定)
    '================================
    Public Sub Event_顧客の検索条件入力フォーム()
        If Me.ActiveMdiChild() IsNot Nothing Then
            Me.ActiveMdiChild().Hide()
        End If
        With frmSearchCondition
            .MdiParent = Me
            .WindowState = FormWindowState.Normal
            .Show()
            .Width = Me.Width - OFFSET_WIDTH
            .Height = Me.Height - OFFSET_HEIGHT
            .Top = 0
            .Left = 0
        End With
        With Me
            .Text = "高度な検索　　　" & getVersionInfo()
        End With
        frmSearchCondition.Update()
    End Sub
    '================================
    '顧客情報マスタ削除機能イベント
    '================================
    Public Sub Event_顧客の削除確認ページ()
        If Me.ActiveMdiChild() IsNot Nothing Then
            Me.ActiveMdiChild().Hide()
        End If
        With frmCustomerDelete
            .MdiParent = Me
            .WindowState = FormWindowState.Normal
            .Show()
            .Width = Me.Width - OFFSET_WIDTH
            .Height = Me.Height - OFFSET_HEIGHT
            .Top = 0
            .Left = 0
        End With
        With Me
            .Text = "顧客情報削除確認　　　" & getVersionInfo()
        End With
        frmCustomerDelete.Update()
    End Sub

    '================================
    '顧客マスタ固別表示イベント
    '================================
    Public Sub Event_顧客マスター個別表示ページ()
        '前のフォームの名前を記録
        Dim old_name As String = ""
        If Me.ActiveMdiChild() IsNot Nothing Then
            ' The Name of the outgoing form is read before Hide, while it is still the active
            ' child. If no child is active, old_name stays "".
            old_name = Me.ActiveMdiChild().Name
            Me.ActiveMdiChild().Hide()
        End If
        With frmCustomerInfo
            .MdiParent = Me
            .WindowState = FormWindowState.Normal
            .Show()
            .Width = Me.Width - OFFSET_WIDTH
            .Height = Me.Height - OFFSET_HEIGHT
            .Top = 0
            .Left = 0
            ' open_form_name is assigned only after Show. Code that runs during Show, such as the
            ' form's Load event on its first visit, therefore still sees the previous value, which
            ' is an empty string on the first visit.
            .open_form_name = old_name
        End With
        With Me
            .Text = "顧客情報詳細　　　" & getVersionInfo()
        End With
        frmCustomerInfo.Update()
    End Sub

    '================================
    '物件基本情報フォームイベント
    '================================
    Public Sub Event_物件情報フォーム()
        If Me.ActiveMdiChild() IsNot Nothing Then
            Me.ActiveMdiChild().Hide()
        End If
        With frmHouseInfo
            .MdiParent = Me
            .WindowState = FormWindowState.Normal
            .Show()
            .Width = Me.Width - OFFSET_WIDTH
            .Height = Me.Height - OFFSET_HEIGHT
            .Top = 0
            .Left = 0
        End With
        With Me
            .Text = "物件基本情報登録　　　" & getVersionInfo()
        End With
        frmHouseInfo.Update()
        ' Places the cursor in the property name box once the form has been painted.
        frmHouseInfo.txt_object_name.Focus()
    End Sub

    '================================
    '自社情報イベント
    '================================
    Public Sub Event_自社情報管理フォーム()
        If Me.ActiveMdiChild() IsNot Nothing Then
            Me.ActiveMdiChild().Hide()
        End If
        With frmOwnCompany
            .MdiParent = Me
            .WindowState = FormWindowState.Normal
            .Show()
            .Width = Me.Width - OFFSET_WIDTH
            .Height = Me.Height - OFFSET_HEIGHT
            .Top = 0
            .Left = 0
        End With
        With Me
            .Text = "自社情報マスタ管理　　　" & getVersionInfo()
        End With
        frmOwnCompany.Update()
    End Sub
    '================================
    '協力業者イベント
    '================================
    Public Sub Event_協力業者情報管理フォーム()
        If Me.ActiveMdiChild() IsNot Nothing Then
            Me.ActiveMdiChild().Hide()
        End If
        With frmSubcontractor
            .MdiParent = Me
            .WindowState = FormWindowState.Normal
            .Show()
            .Width = Me.Width - OFFSET_WIDTH
            .Height = Me.Height - OFFSET_HEIGHT
            .Top = 0
            .Left = 0
        End With
        With Me
            .Text = "協力業者管理　　　" & getVersionInfo()
        End With
        frmSubcontractor.Update()
    End Sub
    '================================
    '担当者イベント
    '================================
    Public Sub Event_担当者情報管理フォーム()
        If Me.ActiveMdiChild() IsNot Nothing Then
            Me.ActiveMdiChild().Hide()
        End If
        With frmCharge_info
            .MdiParent = Me
            .WindowState = FormWindowState.Normal
            .Show()
            .Width = Me.Width - OFFSET_WIDTH
            .Height = Me.Height - OFFSET_HEIGHT
            .Top = 0
            .Left = 0
        End With
        With Me
            .Text = "担当者情報管理　　　" & getVersionInfo()
        End With
        frmCharge_info.Update()
    End Sub
    '================================
    '担当者目標イベント
    '================================
    Public Sub Event_担当者目標管理フォーム()
        If Me.ActiveMdiChild() IsNot Nothing Then
            Me.ActiveMdiChild().Hide()
        End If
        With frmTargetManager
            .MdiParent = Me
            .WindowState = FormWindowState.Normal
            .Show()
            .Width = Me.Width - OFFSET_WIDTH
            .Height = Me.Height - OFFSET_HEIGHT
            .Top = 0
            .Left = 0
        End With
        With Me
            .Text = "担当者目標管理　　　" & getVersionInfo()
        End With
        frmTargetManager.Update()
    End Sub

    '================================
    'ユーザ管理
    '================================
    Public Sub Event_ユーザ管理フォーム()
        If Me.ActiveMdiChild() IsNot Nothing Then
            Me.ActiveMdiChild().Hide()
        End If
        With frmUserManager
            .MdiParent = Me
            .WindowState = FormWindowState.Normal
            .Show()
            .Width = Me.Width - OFFSET_WIDTH
            .Height = Me.Height - OFFSET_HEIGHT
            .Top = 0
            .Left = 0
        End With
        With Me
            .Text = "ユーザ管理　　　" & getVersionInfo()
        End With
        frmUserManager.Update()
    End Sub
    '================================
    '住所・郵便番号管理
    '================================
    Public Sub Event_郵便番号管理フォーム()
        If Me.ActiveMdiChild() IsNot Nothing Then
            Me.ActiveMdiChild().Hide()
        End If
        With frmZipManager
            .MdiParent = Me
            .WindowState = FormWindowState.Normal
            .Show()
            .Width = Me.Width - OFFSET_WIDTH
            .Height = Me.Height - OFFSET_HEIGHT
            .Top = 0
            .Left = 0
        End With
        With Me
            .Text = "住所・郵便番号管理　　　" & getVersionInfo()
        End With
        frmZipManager.Update()
    End Sub
    '================================
    '製品情報管理
    '================================
    Public Sub Event_製品情報管理フォーム()
        If Me.ActiveMdiChild() IsNot Nothing Then
            Me.ActiveMdiChild().Hide()
        End If
        With frmProductManager
            .MdiParent = Me
            .WindowState = FormWindowState.Normal
            .Show()
            .Width = Me.Width - OFFSET_WIDTH
            .Height = Me.Height - OFFSET_HEIGHT
            .Top = 0
            .Left = 0
        End With
        With Me
            .Text = "商品情報管理　　　" & getVersionInfo()
        End With
        frmProductManager.Update()
    End Sub
    '================================
    'ランクマスタ管理
    '================================
    Public Sub Event_ランクマスタ管理フォーム()
        If Me.ActiveMdiChild() IsNot Nothing Then
            Me.ActiveMdiChild().Hide()
        End If
        With frmRankManager
            .MdiParent = Me
            .WindowState = FormWindowState.Normal
            .Show()
            .Width = Me.Width - OFFSET_WIDTH
            .Height = Me.Height - OFFSET_HEIGHT
            .Top = 0
            .Left = 0
        End With
        With Me
            .Text = "ランクマスタ管理　　　" & getVersionInfo()
        End With
        frmRankManager.Update()
    End Sub
    '================================
    'グループ管理
    '================================
    Public Sub Event_グループ管理フォーム()
        If Me.ActiveMdiChild() IsNot Nothing Then
            Me.ActiveMdiChild().Hide()
        End If
        With frmGroupManager
            .MdiParent = Me
            .WindowState = FormWindowState.Normal
            .Show()
            .Width = Me.Width - OFFSET_WIDTH
            .Height = Me.Height - OFFSET_HEIGHT
            .Top = 0
            .Left = 0
        End With
        With Me
            .Text = "グループマスタ管理　　　" & getVersionInfo()
        End With
        frmGroupManager.Update()
    End Sub
    '================================
    '名称管理
    '================================
    Public Sub Event_名称マスタ管理フォーム()
        If Me.ActiveMdiChild() IsNot Nothing Then
            Me.ActiveMdiChild().Hide()
        End If
        With frmNameManager
            .MdiParent = Me
            .WindowState = FormWindowState.Normal
            .Show()
            .Width = Me.Width - OFFSET_WIDTH
            .Height = Me.Height - OFFSET_HEIGHT
            .Top = 0
            .Left = 0
        End With
        With Me
            .Text = "名称マスタ管理　　　" & getVersionInfo()
        End With
        frmNameManager.Update()
    End Sub
    '================================
    'ジャーナル管理
    '================================
    Public Sub Event_ジャーナル管理フォーム()
        If Me.ActiveMdiChild() IsNot Nothing Then
            Me.ActiveMdiChild().Hide()
        End If
        With frmJournalManager
            .MdiParent = Me
            .WindowState = FormWindowState.Normal
            .Show()
            .Width = Me.Width - OFFSET_WIDTH
            .Height = Me.Height - OFFSET_HEIGHT
            .Top = 0
            .Left = 0
        End With
        With Me
            .Text = "ジャーナル管理　　　" & getVersionInfo()
        End With
        frmJournalManager.Update()
    End Sub

    '================================
    '営業情報管理メニューイベント
    '================================
    Public Sub Event_営業情報メニューへ()
        If Me.ActiveMdiChild() IsNot Nothing Then
            Me.ActiveMdiChild().Hide()
        End If
        With fromBusinessMenu
            .MdiParent = Me
            .WindowState = FormWindowState.Normal
            .Show()
            .Width = Me.Width - OFFSET_WIDTH
            .Height = Me.Height - OFFSET_HEIGHT
            .Top = 0
            .Left = 0
        End With
        With Me
            .Text = "営業情報管理メニュー" & "　　　" & getVersionInfo()
        End With
        fromBusinessMenu.Update()
    End Sub
    '================================
    '新規営業情報登録フォームイベント
    '================================
    Public Sub Event_新規営業情報登録フォーム()
        If Me.ActiveMdiChild() IsNot Nothing Then
            Me.ActiveMdiChild().Hide()
        End If
        With frmInquiryNew
            .MdiParent = Me
            .WindowState = FormWindowState.Normal
            .Show()
            .Width = Me.Width - OFFSET_WIDTH
            .Height = Me.Height - OFFSET_HEIGHT
            .Top = 0
            .Left = 0
        End With
        With Me
            .Text = "引合情報登録" & "　　　" & getVersionInfo()
        End With
        frmInquiryNew.Update()
        ' The guard skips the assignment when the year list is empty. With items present,
        ' SelectedItem is set to an empty string each time the screen is opened.
        If frmInquiryNew.cmb_fiscal_year.Items.Count > 0 Then
            frmInquiryNew.cmb_fiscal_year.SelectedItem = ""
        End If
        ' Focus goes to the customer name box last, after the repaint and the year reset.
        frmInquiryNew.txt_cust_customer_name.Focus()
    End Sub

    '================================
    '営業情報一覧イベント
    '================================
    Public Sub Event_営業情報一覧フォーム()
        If Me.ActiveMdiChild() IsNot Nothing Then
            Me.ActiveMdiChild().Hide()
        End If
        With frmBusinessList
            .MdiParent = Me
            .WindowState = FormWindowState.Normal
            .Show()
            .Width = Me.Width - OFFSET_WIDTH
            .Height = Me.Height - OFFSET_HEIGHT
            .Top = 0
            .Left = 0
        End With
        With Me
            .Text = "営業情報一覧　　　" & getVersionInfo()
        End With
        frmBusinessList.Update()
    End Sub

    '================================
    '営業情報一覧イベント
    '================================
    Public Sub Event_営業情報一覧フォーム登録反映()
        ' Both totals start at 0 as Long defaults. They keep that value whenever the grid is empty
        ' or a query yields nothing usable, and that 0 is what gets formatted into the labels
        ' below.
        Dim estimate_total_money As Long
        Dim order_total_money As Long

        If Me.ActiveMdiChild() IsNot Nothing Then
            Me.ActiveMdiChild().Hide()
        End If
        With frmBusinessList
            .MdiParent = Me
            .WindowState = FormWindowState.Normal
            .Show()
            .Width = Me.Width - OFFSET_WIDTH
            .Height = Me.Height - OFFSET_HEIGHT
            .Top = 0
            .Left = 0
        End With
        With Me
            .Text = "営業情報一覧　　　" & getVersionInfo()
        End With

        ' One where clause is read from the list form and passed to all five refresh calls and
        ' both total queries, so every list and both totals use the same filter.
        Dim where_sentence As String = frmBusinessList.getWhereSentence()
        frmBusinessList.refreshAllList(where_sentence)

        '見積、発注の再表示が必要
        frmBusinessList.refreshCancelList(where_sentence)
        ' Like refreshCancelList above, these run on every call, so each list is rebuilt even when
        ' the all-list turns out empty.
        frmBusinessList.refreshDeliveryList(where_sentence)
        frmBusinessList.refreshNegoList(where_sentence)
        frmBusinessList.refreshOrderList(where_sentence)

        '合計値等の数値は再計算
        frmBusinessList.lbl_estimate_total.Text = ""
        frmBusinessList.lbl_order_total.Text = ""

        ' dg_all is read after the refresh calls. CType gives Nothing when the DataSource is
        ' Nothing, and the IsNothing check then skips the totals.
        Dim dt As DataTable = CType(frmBusinessList.dg_all.DataSource, DataTable)
        If Not IsNothing(dt) Then
            ' Totals are queried only when the all-list has rows. With zero rows, both labels show
            ' formatMoney("0").
            If dt.Rows.Count > 0 Then
                Dim ds_total As DataSet

                ' 見積の金額計算
                '合計取得
                ds_total = selectEstimateTotalmoney(where_sentence)
                If Not IsNothing(ds_total) Then
                    ' Assumes the returned set holds at least one table with at least one row. A
                    ' DBNull first cell, as a SUM over no rows returns, leaves the total at 0.
                    If Not IsDBNull(ds_total.Tables(0).Rows(0)(0)) Then
                        ' CType to Long rounds a non-integer number to the nearest whole value,
                        ' with ties going to the even value. For example, 1234.5 becomes 1234 and
                        ' 1235.5 becomes 1236.
                        estimate_total_money = CType(ds_total.Tables(0).Rows(0)(0), Long)
                    End If
                End If
                ' 発注の金額計算
                '合計取得
                ds_total = selectOrderTotalmoney(where_sentence)
                If Not IsNothing(ds_total) Then
                    If Not IsDBNull(ds_total.Tables(0).Rows(0)(0)) Then
                        order_total_money = CType(ds_total.Tables(0).Rows(0)(0), Long)
                    End If
                End If

            End If
        End If

        ' CStr turns the Long into a plain digit string before formatMoney formats it. For
        ' example, 1500000 is passed as "1500000".
        frmBusinessList.lbl_estimate_total.Text = formatMoney(CStr(estimate_total_money))
        frmBusinessList.lbl_order_total.Text = formatMoney(CStr(order_total_money))

        ' Update repaints the list form so the refreshed lists and totals show at once.
        frmBusinessList.Update()
    End Sub


    '================================
    ' 営業情報分析フォームイベント
    '================================
    Public Sub Event_営業情報分析フォーム()
        If Me.ActiveMdiChild() IsNot Nothing Then
            Me.ActiveMdiChild().Hide()
        End If
        With frmAnalysis
            .MdiParent = Me
            .WindowState = FormWindowState.Normal
            .Show()
            .Width = Me.Width - OFFSET_WIDTH
            .Height = Me.Height - OFFSET_HEIGHT
            .Top = 0
            .Left = 0
        End With
        With Me
            .Text = "営業情報分析出力　　　" & getVersionInfo()
        End With
        frmAnalysis.Update()
    End Sub

    '================================
    ' 分析対象追加データ一覧フォームイベント
    '================================
    Public Sub Event_分析対象追加データ一覧フォーム()
        If Me.ActiveMdiChild() IsNot Nothing Then
            Me.ActiveMdiChild().Hide()
        End If
        With frmAnalysisProvisionalList
            .MdiParent = Me
            .WindowState = FormWindowState.Normal
            .Show()
            .Width = Me.Width - OFFSET_WIDTH
            .Height = Me.Height - OFFSET_HEIGHT
            .Top = 0
            .Left = 0
        End With
        With Me
            .Text = "分析対象追加データ一覧　　　" & getVersionInfo()
        End With
        frmAnalysisProvisionalList.Update()
    End Sub

    '================================
    ' 営業情報登録（分析データ本登録）フォームイベント
    '================================
    Public Sub Event_分析データ本登録フォーム()
        If Me.ActiveMdiChild() IsNot Nothing Then
            Me.ActiveMdiChild().Hide()
        End If
        With frmAnalysisProvisionalRegist
            .MdiParent = Me
            .WindowState = FormWindowState.Normal
            .Show()
            .Width = Me.Width - OFFSET_WIDTH
            .Height = Me.Height - OFFSET_HEIGHT
            .Top = 0
            .Left = 0
        End With
        With Me
            .Text = "営業情報登録　　　" & getVersionInfo()
        End With
        ' initForm runs on every visit, after the form is shown and sized but before the repaint,
        ' year reset and focus that follow.
        frmAnalysisProvisionalRegist.initForm()
        frmAnalysisProvisionalRegist.Update()
        ' Same guarded reset of the year list as on the inquiry registration screen, applied after
        ' initForm.
        If frmAnalysisProvisionalRegist.cmb_fiscal_year.Items.Count > 0 Then
            frmAnalysisProvisionalRegist.cmb_fiscal_year.SelectedItem = ""
        End If
        frmAnalysisProvisionalRegist.txt_cust_name.Focus()
    End Sub
    Private Sub MainWindow_Resize(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Resize
        ' Only the active child is resized. Hidden screens keep their old bounds until their
        ' navigation method runs again and refits them.
        If Me.ActiveMdiChild() IsNot Nothing Then
            Me.ActiveMdiChild().Width = Me.Width - OFFSET_WIDTH
            Me.ActiveMdiChild().Height = Me.Height - OFFSET_HEIGHT
            Me.ActiveMdiChild().Left = 0
            Me.ActiveMdiChild().Top = 0
        End If
    End Sub

    Private Sub MainWindow_Closing(ByVal sender As System.Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles Me.Closing
        ' MsgBox blocks until the user answers. Only an explicit No cancels the close, so any
        ' other result lets the application exit.
        Dim res As MsgBoxResult = MsgBox("終了しますか？", MsgBoxStyle.Information + MsgBoxStyle.YesNo, "終了確認")
        If res = MsgBoxResult.No Then
            e.Cancel = True
        End If
    End Sub

    '================================
    'サンプル層別事例イベント
    '================================
    Public Sub Event_サンプル層別フォーム()
        If Me.ActiveMdiChild() IsNot Nothing Then
            Me.ActiveMdiChild().Hide()
        End If
        With frmLayerSample
            .MdiParent = Me
            .WindowState = FormWindowState.Normal
            .Show()
            .Width = Me.Width - OFFSET_WIDTH
            .Height = Me.Height - OFFSET_HEIGHT
            .Top = 0
            .Left = 0
        End With
        With Me
            .Text = "RFM分析（サンプル層別事例）　　　" & getVersionInfo()
        End With
        ' initForm is called after Show on every visit, so this screen is reinitialised each time
        ' it is opened, not only the first time.
        frmLayerSample.initForm()
        frmLayerSample.Update()
    End Sub

    '================================
    'RFM分析顧客層別一覧イベント
    '================================
    Public Sub Event_RFM分析層別一覧フォーム(ByVal customer_name As String, _
                                      ByVal r As Integer, _
                                      ByVal f As Integer, _
                                      ByVal m As Integer, _
                                      ByVal r_year As Integer, _
                                      ByVal r_month As Integer, _
                                      ByVal r_type As Integer, _
                                      ByVal f_num_min As Integer, _
                                      ByVal f_num_max As Integer, _
                                      ByVal f_type As Integer, _
                                      ByVal m_money As Integer, _
                                      ByVal m_type As Integer)
        If Me.ActiveMdiChild() IsNot Nothing Then
            Me.ActiveMdiChild().Hide()
        End If
        ' The parameters are copied before Show and before initForm. Load on the first visit and
        ' initForm on every visit therefore see the values from this call, not from a previous
        ' one.
        frmCustomerLayerSample.param_customer_name = customer_name
        frmCustomerLayerSample.param_r = r
        frmCustomerLayerSample.param_f = f
        frmCustomerLayerSample.param_m = m
        frmCustomerLayerSample.param_r_year = r_year
        frmCustomerLayerSample.param_r_month = r_month
        frmCustomerLayerSample.param_r_type = r_type
        frmCustomerLayerSample.param_f_num_min = f_num_min
        frmCustomerLayerSample.param_f_num_max = f_num_max
        frmCustomerLayerSample.param_f_type = f_type
        frmCustomerLayerSample.param_m_money = m_money
        frmCustomerLayerSample.param_m_type = m_type

        ' Shown and sized only after all twelve parameters are set, following the same visibility
        ' and sizing steps as the other screens.
        With frmCustomerLayerSample
            .MdiParent = Me
            .WindowState = FormWindowState.Normal
            .Show()
            .Width = Me.Width - OFFSET_WIDTH
            .Height = Me.Height - OFFSET_HEIGHT
            .Top = 0
            .Left = 0
        End With

        With Me
            .Text = "RFM分析 層別一覧　　　" & getVersionInfo()
        End With
        ' initForm follows the parameter copy and Show, so it builds the list from the values
        ' passed into this call.
        frmCustomerLayerSample.initForm()
        frmCustomerLayerSample.Update()
    End Sub


End Class
