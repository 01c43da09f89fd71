' Manages edit mode for the three areas of the customer information form: customer basics
' (grp_customer), workplace (grp_job) and property (grp_house_2). Each edit button enables its
' area's input controls and its confirm and back buttons. Back reloads the saved data and disables
' the area again. Confirm validates, asks the user, writes through ROCK_OBJ, and either commits or
' calls RollbackTransaction and returns to the search form when an update does not report exactly
' one row. The property area is handled only by the customer-area handlers, and any exception in
' any handler ends the application.
Option Strict Off
Option Explicit On

Partial Public Class frm_customer_info
    Inherits System.Windows.Forms.Form
#Region "　終了ボタンイベント"
    ''' <summary>
    ''' 終了ボタンイベント
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub Button5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button5.Click
        ' The customer lock is released before the switch to customer management; if the MDI
        ' parent is not a MainWindow, the CType cast throws and the fatal handler below runs
        ' instead.
        Try
            'ロック解除
            mdl_Common.unLockCustomer()
            '終了処理（顧客管理へ遷移）
            With CType(Me.MdiParent(), MainWindow)
                .Event_顧客情報管理へ()
            End With
        Catch ex As Exception
            ' Every handler in this class treats any exception as fatal: the message and stack
            ' trace are written to the error log, an error dialog is shown, and End stops the
            ' whole application at once.
            Dim cls_Log As New clsLog
            cls_Log.outErrLog(ex.Message & vbNewLine & ex.StackTrace)
            '致命的エラー
            ErrMsgDialog_2(getErrMsg("90001", ex))
            End
        End Try
    End Sub
#End Region

#Region "コントロール制御"
    ''' <summary>
    ''' コントロール制御
    ''' </summary>
    ''' <param name="value"></param>
    ''' <remarks>顧客情報エリア</remarks>
    Public Sub setControlEnabled(ByVal value As Boolean)
        ' Only direct children of grp_customer are visited, and only TextBox, ComboBox and Button
        ' change state. Controls nested inside a panel or an inner group keep their state. After
        ' the loop txt_customer_cd is disabled again whatever value is, so setControlEnabled(True)
        ' still leaves the customer code locked.
        For Each ctlControl As Control In grp_customer.Controls
            If TypeOf ctlControl Is TextBox Then
                ctlControl.Enabled = value
            End If
            If TypeOf ctlControl Is ComboBox Then
                ctlControl.Enabled = value
            End If
            If TypeOf ctlControl Is Button Then
                ctlControl.Enabled = value
            End If
        Next
        '顧客基本情報編集の時にコードを変更できるのは当イベントのみ
        txt_customer_cd.Enabled = False
    End Sub
    ''' <summary>
    ''' コントロール制御
    ''' </summary>
    ''' <param name="value"></param>
    ''' <remarks>勤め先情報エリア</remarks>
    Public Sub setControlEnabled_job(ByVal value As Boolean)
        ' This uses the same direct-children, three-type rule as setControlEnabled, but with no
        ' exception, so every text box, combo box and button in grp_job follows value.
        For Each ctlControl As Control In grp_job.Controls
            If TypeOf ctlControl Is TextBox Then
                ctlControl.Enabled = value
            End If
            If TypeOf ctlControl Is ComboBox Then
                ctlControl.Enabled = value
            End If
            If TypeOf ctlControl Is Button Then
                ctlControl.Enabled = value
            End If
        Next
    End Sub
    ''' <summary>
    ''' コントロール制御
    ''' </summary>
    ''' <param name="value"></param>
    ''' <remarks>住宅情報エリア</remarks>
    Public Sub setControlEnabled_house(ByVal value As Boolean)
        ' The property area is driven by the customer edit, back and confirm handlers in this
        ' class rather than by its own edit button here.
        For Each ctlControl As Control In grp_house_2.Controls
            If TypeOf ctlControl Is TextBox Then
                ctlControl.Enabled = value
            End If
            If TypeOf ctlControl Is ComboBox Then
                ctlControl.Enabled = value
            End If
            If TypeOf ctlControl Is Button Then
                ctlControl.Enabled = value
            End If
        Next
    End Sub
#End Region

#Region "　コントロール制御（ボタン）"
    ''' <summary>
    ''' コントロール制御（ボタン）
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks>顧客情報部分</remarks>
    Private Sub btn_customer_edit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_customer_edit.Click
        ' The order matters: the customer area is enabled first, then the property area is
        ' decided, then the four property buttons are forced off. If those buttons are direct
        ' children of grp_house_2, the explicit assignments after setControlEnabled_house(True)
        ' override it.
        Try
            'コントロール有効化
            setControlEnabled(True)
            '決定ボタン有効
            btn_customer_modify.Enabled = True
            '戻るボタン有効
            btn_customer_cancel.Enabled = True
            '物件名が空の場合、物件を非活性にする
            If cmb_object_name.Text = "" Then
                ' An empty property name means there is no property record to edit, so its fields
                ' stay disabled. For example, cmb_object_name.Text = "" leads to
                ' setControlEnabled_house(False).
                setControlEnabled_house(False)
            Else
                setControlEnabled_house(True)
            End If
            ' The property new, edit, delete and history buttons stay off for the whole of
            ' customer edit mode; only the customer back and confirm handlers switch them on
            ' again.
            btn_house_new.Enabled = False
            btn_house_edit.Enabled = False
            btn_house_del.Enabled = False
            btn_house_his.Enabled = False
            txt_name.Focus()
        Catch ex As Exception
            Dim cls_Log As New clsLog
            cls_Log.outErrLog(ex.Message & vbNewLine & ex.StackTrace)
            '致命的エラー
            ErrMsgDialog_2(getErrMsg("90001", ex))
            End
        End Try
    End Sub
    ''' <summary>
    ''' コントロール制御（ボタン）
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks>勤務先情報部分</remarks>
    Private Sub btn_job_edit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_job_edit.Click
        ' Nothing here checks whether the customer area is already in edit mode, so both areas can
        ' be editable at the same time, each with its own confirm and back buttons.
        Try
            'コントロール有効化
            setControlEnabled_job(True)
            '決定ボタン有効
            btn_job_modify.Enabled = True
            '戻るボタン有効
            btn_job_cancel.Enabled = True
            txt_corp_name.Focus()
        Catch ex As Exception
            Dim cls_Log As New clsLog
            cls_Log.outErrLog(ex.Message & vbNewLine & ex.StackTrace)
            '致命的エラー
            ErrMsgDialog_2(getErrMsg("90001", ex))
            End
        End Try
    End Sub

    ''' <summary>
    ''' コントロール制御（ボタン）
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks>顧客情報部分</remarks>
    Private Sub btn_customer_cancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_customer_cancel.Click
        ' Unsaved edits are thrown away by reloading the customer through setCustomerComon with
        ' the code in txt_customer_cd. Edit mode never lets the user change that code.
        Try
            '顧客情報再検索
            Dim frm As MainWindow = Me.MdiParent()
            setCustomerComon(frm, txt_customer_cd.Text)
            '画面制御
            setControlEnabled(False)
            btn_customer_modify.Enabled = False
            btn_customer_cancel.Enabled = False
            ' The property is reloaded only when a list item is selected. Its code is read
            ' late-bound as SelectedItem.Item("HOUSE_CD"), which Option Strict Off allows. Text
            ' typed by hand that matches no item leaves SelectedItem as Nothing, and the reload is
            ' skipped.
            If cmb_object_name.SelectedItem IsNot Nothing Then
                '物件情報再検索
                setHouseInfo(frm, txt_customer_cd.Text, cmb_object_name.SelectedItem.Item("HOUSE_CD"))
            End If
            ' This returns the property area to view state exactly as a successful confirm does:
            ' the fields are disabled, New is always enabled, and edit, delete and history depend
            ' on whether a property name is shown.
            setControlEnabled_house(False)
            btn_house_new.Enabled = True
            ' For example, with an empty property name only New is usable; with any name, all four
            ' buttons are enabled.
            If cmb_object_name.Text = "" Then
                btn_house_edit.Enabled = False
                btn_house_del.Enabled = False
                btn_house_his.Enabled = False
            Else
                btn_house_edit.Enabled = True
                btn_house_del.Enabled = True
                btn_house_his.Enabled = True
            End If
        Catch ex As Exception
            Dim cls_Log As New clsLog
            cls_Log.outErrLog(ex.Message & vbNewLine & ex.StackTrace)
            '致命的エラー
            ErrMsgDialog_2(getErrMsg("90001", ex))
            End
        End Try
    End Sub

    ''' <summary>
    ''' コントロール制御（ボタン）
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks>勤務先情報部分</remarks>
    Private Sub btn_job_cancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_job_cancel.Click
        ' The workplace data is reloaded from the customer code by setJobInfo, which discards
        ' unsaved workplace edits before the area is disabled.
        Try
            '勤務先情報再検索
            Dim frm As MainWindow = Me.MdiParent()
            setJobInfo(frm, txt_customer_cd.Text)
            setControlEnabled_job(False)
            '決定ボタン無効
            btn_job_modify.Enabled = False
            '戻るボタン無効
            btn_job_cancel.Enabled = False
        Catch ex As Exception
            Dim cls_Log As New clsLog
            cls_Log.outErrLog(ex.Message & vbNewLine & ex.StackTrace)
            '致命的エラー
            ErrMsgDialog_2(getErrMsg("90001", ex))
            End
        End Try
    End Sub
#End Region

#Region "　顧客情報修正（ボタンイベント）"
    ''' <summary>
    ''' 顧客情報修正（ボタンイベント）
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks>顧客情報を修正する</remarks>
    Private Sub btn_customer_modify_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_customer_modify.Click
        ' Validation collects every message into strerr rather than stopping at the first failure.
        ' Each check helper is treated as returning True for invalid input, except checkEisuu
        ' further down. The same message can appear more than once; for example, if both zip
        ' halves fail checkSuuji, the zip error line is added twice.
        Try
            'チェック処理
            Dim strerr As String = ""
            If txt_name.Text = "" Then
                strerr = strerr & "氏名を入力してください。" & vbCrLf
            End If
            ' Kana is required, and its format is checked only when it is not empty, because of
            ' the ElseIf.
            If txt_name_kana.Text = "" Then
                strerr = strerr & "カナを入力してください。" & vbCrLf
            ElseIf checkZenkakuKana(txt_name_kana.Text) = True Then
                strerr = strerr & "カナが正しくありません。" & vbCrLf
            End If
            ' Both zip halves are required, and the numeric checks run only when both are filled
            ' in.
            If txt_zip_top.Text = "" Or txt_zip_bottom.Text = "" Then
                strerr = strerr & "郵便番号を入力してください。" & vbCrLf
            Else
                If checkSuuji(txt_zip_top.Text) = True Then
                    strerr = strerr & "郵便番号が正しくありません。" & vbCrLf
                End If
                If checkSuuji(txt_zip_bottom.Text) = True Then
                    strerr = strerr & "郵便番号が正しくありません。" & vbCrLf
                End If
            End If
            If txt_address.Text = "" Then
                strerr = strerr & "お客様住所を入力してください。" & vbCrLf
            End If
            ' Phone 1 counts as missing only when all three parts are empty; a single filled part
            ' passes this check and is left to the format checks below.
            If txt_phone_top.Text = "" And txt_phone_middle.Text = "" And txt_phone_bottom.Text = "" Then
                strerr = strerr & "電話番号1を入力してください。" & vbCrLf
            End If
            ' The per-part numeric checks run only when checkPhoneNumder accepts the three parts
            ' together, so one bad number can add either one combined message or up to three
            ' identical per-part messages.
            If checkPhoneNumder(txt_phone_top.Text, txt_phone_middle.Text, txt_phone_bottom.Text) = True Then
                strerr = strerr & "電話番号1が正しくありません。" & vbCrLf
            Else
                If checkSuuji(txt_phone_top.Text) = True Then
                    strerr = strerr & "電話番号1が正しくありません。" & vbCrLf
                End If
                If checkSuuji(txt_phone_middle.Text) = True Then
                    strerr = strerr & "電話番号1が正しくありません。" & vbCrLf
                End If
                If checkSuuji(txt_phone_bottom.Text) = True Then
                    strerr = strerr & "電話番号1が正しくありません。" & vbCrLf
                End If
            End If
            ' Phone 2 and FAX have no required check here; they go through the same format checks
            ' as phone 1.
            If checkPhoneNumder(txt_mobile_top.Text, txt_mobile_middle.Text, txt_mobile_bottom.Text) = True Then
                strerr = strerr & "電話番号2が正しくありません。" & vbCrLf
            Else
                If checkSuuji(txt_mobile_top.Text) = True Then
                    strerr = strerr & "電話番号2が正しくありません。" & vbCrLf
                End If
                If checkSuuji(txt_mobile_middle.Text) = True Then
                    strerr = strerr & "電話番号2が正しくありません。" & vbCrLf
                End If
                If checkSuuji(txt_mobile_bottom.Text) = True Then
                    strerr = strerr & "電話番号2が正しくありません。" & vbCrLf
                End If
            End If
            If checkPhoneNumder(txt_fax_top.Text, txt_fax_middle.Text, txt_fax_bottom.Text) = True Then
                strerr = strerr & "FAXが正しくありません。" & vbCrLf
            Else
                If checkSuuji(txt_fax_top.Text) = True Then
                    strerr = strerr & "FAXが正しくありません。" & vbCrLf
                End If
                If checkSuuji(txt_fax_middle.Text) = True Then
                    strerr = strerr & "FAXが正しくありません。" & vbCrLf
                End If
                If checkSuuji(txt_fax_bottom.Text) = True Then
                    strerr = strerr & "FAXが正しくありません。" & vbCrLf
                End If
            End If
            'メールチェック
            If checkMail(txt_mail_top.Text) = True Then
                strerr = strerr & "メールアドレスが正しくありません。" & vbCrLf
            End If
            'メールチェック
            If checkMail(txt_mail_bottom.Text) = True Then
                strerr = strerr & "メールアドレスが正しくありません。" & vbCrLf
            End If
            '生年月日
            If checkDate(cmb_year.Text, cmb_month.Text, cmb_day.Text) = True Then
                strerr = strerr & "生年月日が正しくありません。" & vbCrLf
            End If
            ' Property phone and FAX are checked even when no property is selected.
            If checkPhoneNumder(txt_phone_top_house.Text, txt_phone_middle_house.Text, txt_phone_bottom_house.Text) = True Then
                strerr = strerr & "物件電話番号が正しくありません。" & vbCrLf
            Else
                If checkSuuji(txt_phone_top_house.Text) = True Then
                    strerr = strerr & "物件電話番号が正しくありません。" & vbCrLf
                End If
                If checkSuuji(txt_phone_middle_house.Text) = True Then
                    strerr = strerr & "物件電話番号が正しくありません。" & vbCrLf
                End If
                If checkSuuji(txt_phone_bottom_house.Text) = True Then
                    strerr = strerr & "物件電話番号が正しくありません。" & vbCrLf
                End If
            End If
            If checkPhoneNumder(txt_fax_top_house.Text, txt_fax_middle_house.Text, txt_fax_bottom_house.Text) = True Then
                strerr = strerr & "物件FAXが正しくありません。" & vbCrLf
            Else
                If checkSuuji(txt_fax_top_house.Text) = True Then
                    strerr = strerr & "物件FAXが正しくありません。" & vbCrLf
                End If
                If checkSuuji(txt_fax_middle_house.Text) = True Then
                    strerr = strerr & "物件FAXが正しくありません。" & vbCrLf
                End If
                If checkSuuji(txt_fax_bottom_house.Text) = True Then
                    strerr = strerr & "物件FAXが正しくありません。" & vbCrLf
                End If
            End If
            '土地面積チェック
            If txt_land_area.Text <> "" Then
                If isNumericWithPoint(txt_land_area.Text) Then
                    strerr = strerr & "土地面積が正しくありません。" & vbCrLf
                Else
                    If txt_land_area.Text.IndexOf(".") <> -1 Then
                        If Len(txt_land_area.Text) - (txt_land_area.Text.IndexOf(".") + 1) > 1 Then
                            strerr = strerr & "土地面積が正しくありません。" & vbCrLf
                        End If
                    End If
                End If
            End If
            '建物面積チェック
            If txt_building_area.Text <> "" Then
                If isNumericWithPoint(txt_building_area.Text) Then
                    strerr = strerr & "建物面積が正しくありません。" & vbCrLf
                Else
                    If txt_building_area.Text.IndexOf(".") <> -1 Then
                        If Len(txt_building_area.Text) - (txt_building_area.Text.IndexOf(".") + 1) > 1 Then
                            strerr = strerr & "建物面積が正しくありません。" & vbCrLf
                        End If
                    End If
                End If
            End If
            '駐車場台数チェック
            If checkSuuji(txt_parking.Text) = True Then
                strerr = strerr & "駐車場台数が正しくありません。" & vbCrLf
            End If
            ' The common ID is optional, but when entered it must be exactly 32 characters and
            ' checkEisuu must return True. Here True means valid, the opposite of the other
            ' helpers. A 31-character value fails on length alone.
            If txt_common_id.Text <> "" Then
                '共通ID桁数チェック
                If (txt_common_id.Text.Length <> 32) Or (checkEisuu(txt_common_id.Text) = False) Then
                    strerr = strerr & "共通IDは32桁の半角英数字で入力してください。" & vbCrLf
                End If
            End If
            '物件名は一覧から選択されている必要がある
            If cmb_object_name.Text <> "" And cmb_object_name.SelectedItem Is Nothing Then
                strerr = strerr & "物件名が正しくありません。" & vbCrLf
            End If
            ' When any message was collected, the dialog shows all of them, nothing is written,
            ' and the form stays in edit mode.
            If strerr <> "" Then
                'エラーメッセージを表示する
                ErrMsgDialog(strerr)
            Else
                '電話チェック
                Dim strphone1 As String = txt_phone_top.Text & "-" & txt_phone_middle.Text & "-" & txt_phone_bottom.Text
                ' A False result means a customer with the same name and phone 1 already exists.
                ' The user may still continue; answering No leaves without writing, and the form
                ' stays in edit mode.
                If checkCustomerName(txt_name.Text, txt_customer_cd.Text, strphone1) = False Then
                    If MsgBox("同じ氏名・電話番号1の顧客が既に登録されています。登録を続けてよろしいでしょうか？", MsgBoxStyle.Exclamation + MsgBoxStyle.YesNo, "顧客情報登録確認") = MsgBoxResult.No Then
                        Exit Sub
                    End If
                End If
                '確認
                If MsgBox(txt_name.Text & "を修正します。よろしいですか？", MsgBoxStyle.Information + MsgBoxStyle.OKCancel, "顧客基本情報修正確認") = MsgBoxResult.Ok Then
                    '登録処理
                    Dim intCnt As Integer
                    ' strphone1 and strFAX are reused further down for the property phone and FAX,
                    ' so after the property block they hold property values, not customer values.
                    strphone1 = txt_phone_top.Text & "-" & txt_phone_middle.Text & "-" & txt_phone_bottom.Text
                    Dim strphone2 As String = txt_mobile_top.Text & "-" & txt_mobile_middle.Text & "-" & txt_mobile_bottom.Text
                    Dim strFAX As String = txt_fax_top.Text & "-" & txt_fax_middle.Text & "-" & txt_fax_bottom.Text
                    ' In the updateCommon arguments, the birth date is joined with "/" (for
                    ' example "1980/5/3"), the zip with "-", and the mail halves with "@". The
                    ' salesman is passed as SelectedValue while the other combo boxes pass their
                    ' Text.
                    Dim house_zip As String
                    'ロックオブジェクトに発行
                    '①基本情報　更新
                    intCnt = updateCommon(ROCK_OBJ, txt_customer_cd.Text, txt_recognition.Text, txt_name.Text, txt_name_kana.Text, cmb_sex.Text, cmb_year.Text & "/" & cmb_month.Text & "/" & cmb_day.Text, txt_zip_top.Text & "-" & txt_zip_bottom.Text, _
                                          txt_address.Text, txt_address2.Text, strphone1, strFAX, strphone2, _
                                          txt_mail_top.Text & "@" & txt_mail_bottom.Text, cmb_kind.Text, txt_customer_memo.Text, cmb_cus_rank.Text, cmb_attribute.Text, cmb_salesman.SelectedValue, cmb_attribute1.Text, cmb_attribute2.Text)
                    ' The property is written only when a property name is shown, and only after
                    ' the customer update returned exactly 1. Any other count leads to
                    ' RollbackTransaction on ROCK_OBJ and a return to the search form.
                    If cmb_object_name.Text <> "" Then
                        If intCnt = 1 Then
                            'データがある場合のみ実行　直前までに別ユーザーが登録している可能性がある
                            '②住宅情報　更新
                            house_zip = txt_house_zip_top.Text & "-" & txt_house_zip_bottom.Text
                            strphone1 = txt_phone_top_house.Text & "-" & txt_phone_middle_house.Text & "-" & txt_phone_bottom_house.Text
                            strFAX = txt_fax_top_house.Text & "-" & txt_fax_middle_house.Text & "-" & txt_fax_bottom_house.Text
                            ' intCnt is overwritten by the property result, so the commit below
                            ' needs both updates to return 1. For example, customer 1 and property
                            ' 0 leads to RollbackTransaction on the same ROCK_OBJ that both
                            ' updates were given. Without a property, the customer count alone
                            ' decides.
                            intCnt = updateHouse_Common(ROCK_OBJ, txt_customer_cd.Text, cmb_object_name.SelectedItem.Item("HOUSE_CD"), cmb_object_name.Text, house_zip, _
                                            txt_address_house.Text, txt_address2_house.Text, strphone1, strFAX, cmb_Possession.Text, _
                                            cmb_building_type.Text, cmb_maker.Text, cmb_building_structure.Text, cmb_layout.Text, cmb_build_years.Text, _
                                            txt_land_area.Text, cmb_land_unit.Text, txt_building_area.Text, cmb_building_unit.Text, txt_parking.Text, txt_house_memo.Text, txt_common_id.Text)
                        Else
                            'ロールバック
                            ROCK_OBJ.RollbackTransaction()
                            back_searchForm()
                            Exit Sub
                        End If
                    End If
                    ' The commit happens only after every update in this handler returned 1.
                    If intCnt = 1 Then
                        'ロックオブジェクトにてコミット
                        ROCK_OBJ.CommitTransaction()
                        ' After committing, LockCustomer is called again with the same customer
                        ' code; the workplace confirm does the same.
                        LockCustomer(txt_customer_cd.Text)
                        'コントロール無効
                        setControlEnabled(False)
                        '決定ボタン無効
                        btn_customer_modify.Enabled = False
                        '戻るボタン無効
                        btn_customer_cancel.Enabled = False
                        ' This leaves the property area in the same view state as the customer
                        ' back handler.
                        setControlEnabled_house(False)
                        btn_house_new.Enabled = True
                        If cmb_object_name.Text = "" Then
                            btn_house_edit.Enabled = False
                            btn_house_del.Enabled = False
                            btn_house_his.Enabled = False
                        Else
                            btn_house_edit.Enabled = True
                            btn_house_del.Enabled = True
                            btn_house_his.Enabled = True
                        End If
                        '完了メッセージ
                        MsgBox(txt_name.Text & "を修正しました。", MsgBoxStyle.Information, "顧客基本情報修正完了")
                    Else
                        'ロールバック
                        ROCK_OBJ.RollbackTransaction()
                        ' On a count mismatch the form's controls are not reset, because
                        ' back_searchForm moves the user away from this form.
                        back_searchForm()
                        Exit Sub
                    End If
                End If
            End If
            ' The normal path, including cancelled confirmations and validation errors, leaves
            ' here; the Catch block is reached only through an exception.
            Exit Sub
        Catch ex As Exception
            Dim cls_Log As New clsLog
            cls_Log.outErrLog(ex.Message & vbNewLine & ex.StackTrace)
            '致命的エラー
            ErrMsgDialog_2(getErrMsg("90001", ex))
            End
        End Try
    End Sub
#End Region

#Region "　勤務先情報修正（ボタンイベント）"
    ''' <summary>
    ''' 勤務先情報修正（ボタンイベント）
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub btn_job_modify_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_job_modify.Click
        ' Every workplace field is optional as far as this handler goes; only format is checked.
        ' Unlike the customer zip, each zip half is passed to checkSuuji separately, with no check
        ' that both are present.
        Try
            'チェック処理
            Dim strerr As String = ""
            If checkSuuji(txt_job_zip_top.Text) = True Then
                strerr = strerr & "勤務先郵便番号が正しくありません。" & vbCrLf
            End If
            If checkSuuji(txt_job_zip_bottom.Text) = True Then
                strerr = strerr & "勤務先郵便番号が正しくありません。" & vbCrLf
            End If
            ' Workplace phone, direct line and FAX follow the same pattern as the customer
            ' numbers: a failure of the combined check gives one message, otherwise each part gets
            ' its own numeric check.
            If checkPhoneNumder(txt_job_phone_top.Text, txt_job_phone_middle.Text, txt_job_phone_bottom.Text) = True Then
                strerr = strerr & "勤務先電話番号が正しくありません。" & vbCrLf
            Else
                If checkSuuji(txt_job_phone_top.Text) = True Then
                    strerr = strerr & "勤務先電話番号が正しくありません。" & vbCrLf
                End If
                If checkSuuji(txt_job_phone_middle.Text) = True Then
                    strerr = strerr & "勤務先電話番号が正しくありません。" & vbCrLf
                End If
                If checkSuuji(txt_job_phone_bottom.Text) = True Then
                    strerr = strerr & "勤務先電話番号が正しくありません。" & vbCrLf
                End If
            End If
            If checkPhoneNumder(txt_job_direct_top.Text, txt_job_direct_middle.Text, txt_job_direct_bottom.Text) = True Then
                strerr = strerr & "直通が正しくありません。" & vbCrLf
            Else
                If checkSuuji(txt_job_direct_top.Text) = True Then
                    strerr = strerr & "直通が正しくありません。" & vbCrLf
                End If
                If checkSuuji(txt_job_direct_middle.Text) = True Then
                    strerr = strerr & "直通が正しくありません。" & vbCrLf
                End If
                If checkSuuji(txt_job_direct_bottom.Text) = True Then
                    strerr = strerr & "直通が正しくありません。" & vbCrLf
                End If
            End If
            If checkPhoneNumder(txt_job_fax_top.Text, txt_job_fax_middle.Text, txt_job_fax_bottom.Text) = True Then
                strerr = strerr & "勤務先FAXが正しくありません。" & vbCrLf
            Else
                If checkSuuji(txt_job_fax_top.Text) = True Then
                    strerr = strerr & "勤務先FAXが正しくありません。" & vbCrLf
                End If
                If checkSuuji(txt_job_fax_middle.Text) = True Then
                    strerr = strerr & "勤務先FAXが正しくありません。" & vbCrLf
                End If
                If checkSuuji(txt_job_fax_bottom.Text) = True Then
                    strerr = strerr & "勤務先FAXが正しくありません。" & vbCrLf
                End If
            End If
            'メールチェック
            If checkMail(txt_job_mail_top.Text) = True Then
                strerr = strerr & "勤務先メールアドレスが正しくありません。" & vbCrLf
            End If
            'メールチェック
            If checkMail(txt_job_mail_bottom.Text) = True Then
                strerr = strerr & "勤務先メールアドレスが正しくありません。" & vbCrLf
            End If

            ' On any message, nothing is written and the workplace area stays editable.
            If strerr <> "" Then
                'エラーメッセージを表示する
                ErrMsgDialog(strerr)
            Else
                '確認
                If MsgBox("勤務先を修正します。よろしいですか？", MsgBoxStyle.Information + MsgBoxStyle.OKCancel, "勤務先情報修正確認") = MsgBoxResult.Ok Then
                    '登録処理
                    Dim intCnt As Integer
                    '勤務先情報　更新
                    intCnt = updateJobInfo(ROCK_OBJ, txt_customer_cd.Text, "0", cmb_job.Text, txt_corp_name.Text, txt_section.Text, txt_post.Text, txt_job_zip_top.Text & "-" & txt_job_zip_bottom.Text, _
                                           txt_job_address.Text, txt_job_address2.Text, txt_job_phone_top.Text & "-" & txt_job_phone_middle.Text & "-" & txt_job_phone_bottom.Text, txt_job_direct_top.Text & "-" & txt_job_direct_middle.Text & "-" & txt_job_direct_bottom.Text, _
                                           txt_job_fax_top.Text & "-" & txt_job_fax_middle.Text & "-" & txt_job_fax_bottom.Text, txt_job_mail_top.Text & "@" & txt_job_mail_bottom.Text, txt_job_memo.Text)
                    ' updateJobInfo receives a fixed "0" as its second argument, the number pieces
                    ' joined with "-", and the mail halves joined with "@", so an empty address is
                    ' stored as "@". Being the only update here, its count alone decides between
                    ' commit and rollback.
                    If intCnt = 1 Then
                        'コミット
                        ROCK_OBJ.CommitTransaction()
                        ' As in the customer confirm, the customer is locked again by code right
                        ' after the commit.
                        LockCustomer(txt_customer_cd.Text)
                        'コントロール無効
                        setControlEnabled_job(False)
                        '決定ボタン無効
                        btn_job_modify.Enabled = False
                        '戻るボタン無効
                        btn_job_cancel.Enabled = False
                        '完了メッセージ
                        MsgBox("勤務先を修正しました。", MsgBoxStyle.Information, "勤務先情報修正完了")
                    Else
                        'ロールバック
                        ROCK_OBJ.RollbackTransaction()
                        ' On any count other than 1, the workplace change is rolled back through
                        ' ROCK_OBJ and the user goes back to the search form without the area
                        ' being reset.
                        back_searchForm()
                        Exit Sub
                    End If
                End If
            End If
            ' Validation errors and a cancelled confirmation also end here, without writing
            ' anything.
            Exit Sub
        Catch ex As Exception
            Dim cls_Log As New clsLog
            cls_Log.outErrLog(ex.Message & vbNewLine & ex.StackTrace)
            '致命的エラー
            ErrMsgDialog_2(getErrMsg("90001", ex))
            End
        End Try
    End Sub
#End Region

End Class
