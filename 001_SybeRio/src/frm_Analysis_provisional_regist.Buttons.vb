' Button handlers for a form that turns a provisionally registered record into an inquiry record.
' The navigation buttons pass control to the parent MainWindow, whose event methods switch the
' displayed form. The zip search buttons look up an address, and the copy button copies the
' customer address into the property fields. Registration runs every input check and gathers all
' the messages into one string. Only when that string is empty does it call regist_Inquiry, then
' DeleteProvisional, and then open the list form again. initForm, the zip searches, registration
' and cancel log any exception through clsLog, show error 90001 and then end the program. Cancel
' uses the shared field first_displayed_scrolling_row_index to put the list's scroll position
' back.
Partial Public Class frm_Analysis_provisional_regist
    Inherits System.Windows.Forms.Form

    '初期表示
    Sub initForm()

        ' Used only in the Catch branch, so a log object is made only when something fails.
        Dim objLog As clsLog

        ' ClearDisplay runs before SetInfoDisplay, so the information is written onto an emptied
        ' display.
        Try

            '表示クリア
            ClearDisplay()

            '情報を表示

            SetInfoDisplay()

        Catch ex As Exception
            '例外が発生した時の処理
            objLog = New clsLog
            ' The log entry is the exception message and its stack trace, joined by a CRLF.
            objLog.outErrLog(ex.Message + vbCrLf + ex.StackTrace)
            ' After this dialog, the End statement stops the whole program, so a failure during
            ' setup closes the application instead of leaving a half-filled form.
            Call ErrMsgDialog_2(getErrMsg("90001", ex))
            End
        End Try

    End Sub

    Private Sub btn_top_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_top.Click

        Dim oMainWindow As MainWindow

        ' This expects the form to be an MDI child of a MainWindow. The Form returned by MdiParent
        ' is narrowed to MainWindow by implicit conversion, and there is no Try, so any failure
        ' here is not caught by this handler.
        oMainWindow = Me.MdiParent
        oMainWindow.Event_topへ()

    End Sub
    Private Sub btn_business_list_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_business_list.Click

        Dim oMainWindow As MainWindow

        oMainWindow = Me.MdiParent
        ' Switches to the business information list through the parent window.
        oMainWindow.Event_営業情報一覧フォーム()

    End Sub
    Private Sub btn_customer_zip_search_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_customer_zip_search.Click

        Dim objLog As clsLog

        Try
            Call searchAddress(Me.txt_cust_zip_top.Text, Me.txt_cust_zip_bottom.Text, Me.txt_cust_address1.Text)

        Catch ex As Exception
            '例外が発生した時の処理
            objLog = New clsLog
            ' Same handling as initForm: log, show error 90001, then End ends the program.
            objLog.outErrLog(ex.Message + vbCrLf + ex.StackTrace)
            Call ErrMsgDialog_2(getErrMsg("90001", ex))
            End
        End Try

    End Sub

    Private Sub btn_house_zip_search_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_house_zip_search.Click

        Dim objLog As clsLog

        Try
            ' Same lookup as the customer search, but fed from the property postal code and
            ' property address fields.
            Call searchAddress(Me.txt_house_zip_top.Text, Me.txt_house_zip_bottom.Text, Me.txt_house_address1.Text)

        Catch ex As Exception
            '例外が発生した時の処理
            objLog = New clsLog
            objLog.outErrLog(ex.Message + vbCrLf + ex.StackTrace)
            Call ErrMsgDialog_2(getErrMsg("90001", ex))
            End
        End Try

    End Sub


    '住所コピー
    Private Sub btn_address_copy_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_address_copy.Click

        ' Copies only the two postal code halves and both address lines; phone and fax stay as
        ' they are.
        txt_house_zip_top.Text = txt_cust_zip_top.Text
        txt_house_zip_bottom.Text = txt_cust_zip_bottom.Text
        txt_house_address1.Text = txt_cust_address1.Text
        txt_house_address2.Text = txt_cust_address2.Text

    End Sub

    '物件を検索
    Private Sub btn_house_search_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_house_search.Click

        '物件情報の表示
        Call setHomeData()

    End Sub

    '登録
    Private Sub btn_regist_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_regist.Click

        ' Collects one line per failed check. Every check runs even after an earlier one fails, so
        ' the user sees every problem in one dialog.
        Dim strErrMsg As String
        Dim bolAns As Boolean

        Dim objMainWindow As MainWindow
        Dim objLog As clsLog

        Try
            '警告メッセージ初期化
            strErrMsg = ""
            '入力チェック
            If txt_cust_name.Text = "" Then
                ' Each message ends with vbCrLf, so the dialog lists one problem per line.
                strErrMsg = strErrMsg + "顧客基本情報の氏名を入力してください。" + vbCrLf
            End If
            If txt_cust_name_kana.Text = "" Then
                strErrMsg = strErrMsg + "顧客基本情報のカナを入力してください。" + vbCrLf
            Else
                ' The kana format is checked only when the field is not empty, so an empty field
                ' gives the "enter" message, not the "incorrect" one. A nonzero return means
                ' invalid.
                If checkZenkakuKana(txt_cust_name_kana.Text) <> 0 Then
                    strErrMsg = strErrMsg + "顧客基本情報のカナが正しくありません。" + vbCrLf
                End If
            End If
            ' Or evaluates both sides. If either half is empty, one "enter" message is added.
            ' Otherwise each half is checked on its own, so "12a" and "bc" add the same message
            ' twice.
            If txt_cust_zip_top.Text = "" Or txt_cust_zip_bottom.Text = "" Then
                strErrMsg = strErrMsg + "顧客基本情報の郵便番号を入力してください。" + vbCrLf
            Else
                If checkSuuji(txt_cust_zip_top.Text) <> 0 Then
                    strErrMsg = strErrMsg + "顧客基本情報の郵便番号が正しくありません。" + vbCrLf
                End If
                If checkSuuji(txt_cust_zip_bottom.Text) <> 0 Then
                    strErrMsg = strErrMsg + "顧客基本情報の郵便番号が正しくありません。" + vbCrLf
                End If
            End If
            If txt_cust_address1.Text = "" Then
                strErrMsg = strErrMsg + "顧客基本情報のお客様住所を入力してください。" + vbCrLf
            End If
            ' Phone 1 is required: all three parts must be non-empty. The per-part digit checks
            ' run only after checkPhoneNumder accepts the whole number.
            If txt_cust_phone_top.Text = "" Or txt_cust_phone_middle.Text = "" Or txt_cust_phone_bottom.Text = "" Then
                strErrMsg = strErrMsg + "顧客基本情報の電話番号1を入力してください。" + vbCrLf
            Else
                If checkPhoneNumder(txt_cust_phone_top.Text, txt_cust_phone_middle.Text, _
            txt_cust_phone_bottom.Text) <> 0 Then
                    ' When the combined check fails, the per-part digit checks are skipped, so at
                    ' most one message comes from this branch.
                    strErrMsg = strErrMsg + "顧客基本情報の電話番号1が正しくありません。" + vbCrLf
                Else
                    If checkSuuji(txt_cust_phone_top.Text) <> 0 Then
                        strErrMsg = strErrMsg + "顧客基本情報の電話番号1が正しくありません。" + vbCrLf
                    End If
                    If checkSuuji(txt_cust_phone_middle.Text) <> 0 Then
                        strErrMsg = strErrMsg + "顧客基本情報の電話番号1が正しくありません。" + vbCrLf
                    End If
                    If checkSuuji(txt_cust_phone_bottom.Text) <> 0 Then
                        strErrMsg = strErrMsg + "顧客基本情報の電話番号1が正しくありません。" + vbCrLf
                    End If
                End If
            End If

            ' Phone 2 has no required-field check. Whether empty parts pass depends only on what
            ' checkPhoneNumder and checkSuuji return for empty text.
            If checkPhoneNumder(txt_cust_mobile_top.Text, txt_cust_mobile_middle.Text, _
                            txt_cust_mobile_bottom.Text) <> 0 Then
                strErrMsg = strErrMsg + "顧客基本情報の電話番号2が正しくありません。" + vbCrLf
            Else
                If checkSuuji(txt_cust_mobile_top.Text) <> 0 Then
                    strErrMsg = strErrMsg + "顧客基本情報の電話番号2が正しくありません。" + vbCrLf
                End If
                If checkSuuji(txt_cust_mobile_middle.Text) <> 0 Then
                    strErrMsg = strErrMsg + "顧客基本情報の電話番号2が正しくありません。" + vbCrLf
                End If
                If checkSuuji(txt_cust_mobile_bottom.Text) <> 0 Then
                    strErrMsg = strErrMsg + "顧客基本情報の電話番号2が正しくありません。" + vbCrLf
                End If
            End If

            If checkPhoneNumder(txt_cust_fax_top.Text, txt_cust_fax_middle.Text, _
                            txt_cust_fax_bottom.Text) <> 0 Then
                ' FAX follows the same pattern as phone 2: combined check first, then a digit
                ' check for each part.
                strErrMsg = strErrMsg + "顧客基本情報のFAXが正しくありません。" + vbCrLf
            Else
                If checkSuuji(txt_cust_fax_top.Text) <> 0 Then
                    strErrMsg = strErrMsg + "顧客基本情報のFAXが正しくありません。" + vbCrLf
                End If
                If checkSuuji(txt_cust_fax_middle.Text) <> 0 Then
                    strErrMsg = strErrMsg + "顧客基本情報のFAXが正しくありません。" + vbCrLf
                End If
                If checkSuuji(txt_cust_fax_bottom.Text) <> 0 Then
                    strErrMsg = strErrMsg + "顧客基本情報のFAXが正しくありません。" + vbCrLf
                End If
            End If

            If checkMail(txt_cust_mail_top.Text) <> 0 Then
                ' Both mail fields add the same text on failure, so the message does not say which
                ' of the two addresses is wrong.
                strErrMsg = strErrMsg + "顧客基本情報のメールアドレスが正しくありません。" + vbCrLf
            End If

            '仮登録メール入力時
            If checkMail(txt_cust_mail_bottom.Text) <> 0 Then
                strErrMsg = strErrMsg + "顧客基本情報のメールアドレスが正しくありません。" + vbCrLf
            End If

            '生年月日チェック
            If checkDate(cmb_year.Text, cmb_Month.Text, cmb_day.Text) <> 0 Then
                ' The birth date is built from the three combo box texts, and any nonzero result
                ' from checkDate counts as invalid.
                strErrMsg = strErrMsg + "生年月日が正しくありません。" + vbCrLf
            End If

            If txt_house_name.Text = "" Then
                ' The property block starts here; it mirrors the customer checks for name, postal
                ' code and address.
                strErrMsg = strErrMsg + "物件名を入力してください。" + vbCrLf
            End If

            If txt_house_zip_top.Text = "" Or txt_house_zip_bottom.Text = "" Then
                strErrMsg = strErrMsg + "物件郵便番号を入力してください。" + vbCrLf
            Else
                If checkSuuji(txt_house_zip_top.Text) <> 0 Then
                    strErrMsg = strErrMsg + "物件郵便番号が正しくありません。" + vbCrLf
                End If

                If checkSuuji(txt_house_zip_bottom.Text) <> 0 Then
                    strErrMsg = strErrMsg + "物件郵便番号が正しくありません。" + vbCrLf
                End If
            End If

            If txt_house_address1.Text = "" Then
                strErrMsg = strErrMsg + "物件住所を入力してください。" + vbCrLf
            End If

            If checkPhoneNumder(txt_house_phone_top.Text, txt_house_phone_middle.Text, _
                                txt_house_phone_bottom.Text) <> 0 Then
                ' The property phone, like phone 2, has no required check; only the format is
                ' tested.
                strErrMsg = strErrMsg + "物件電話番号が正しくありません。" + vbCrLf
            Else
                If checkSuuji(txt_house_phone_top.Text) <> 0 Then
                    strErrMsg = strErrMsg + "物件電話番号が正しくありません。" + vbCrLf
                End If
                If checkSuuji(txt_house_phone_middle.Text) <> 0 Then
                    strErrMsg = strErrMsg + "物件電話番号が正しくありません。" + vbCrLf
                End If
                If checkSuuji(txt_house_phone_bottom.Text) <> 0 Then
                    strErrMsg = strErrMsg + "物件電話番号が正しくありません。" + vbCrLf
                End If
            End If
            If checkPhoneNumder(txt_house_fax_top.Text, txt_house_fax_middle.Text, _
                                txt_house_fax_bottom.Text) <> 0 Then
                strErrMsg = strErrMsg + "物件FAXが正しくありません。" + vbCrLf
            Else
                If checkSuuji(txt_house_fax_top.Text) <> 0 Then
                    strErrMsg = strErrMsg + "物件FAXが正しくありません。" + vbCrLf
                End If
                If checkSuuji(txt_house_fax_middle.Text) <> 0 Then
                    strErrMsg = strErrMsg + "物件FAXが正しくありません。" + vbCrLf
                End If
                If checkSuuji(txt_house_fax_bottom.Text) <> 0 Then
                    strErrMsg = strErrMsg + "物件FAXが正しくありません。" + vbCrLf
                End If
            End If

            '土地面積
            If txt_land_area.Text <> "" Then
                '土地面積の入力チェック
                '数値以外は入力チェックメッセージ表示
                '小数点以下2桁以上は入力チェックメッセージ表示
                If (isNumericWithPoint(txt_land_area.Text) <> 0) Then
                    ' Any text that isNumericWithPoint rejects fails here, before the count of
                    ' decimal places is checked.
                    strErrMsg = strErrMsg + "土地面積が正しくありません。" + vbCrLf
                Else
                    '小数点の位置取得()
                    If txt_land_area.Text.IndexOf(".") <> -1 Then
                        ' Counts the digits after the point as the length minus (the index of the
                        ' point + 1). For "12.5": 4 − (2+1) = 1, which is allowed. For "12.55": 5
                        ' − 3 = 2, which is rejected. At most one decimal place is accepted.
                        If Len(txt_land_area.Text) - (txt_land_area.Text.ToString.IndexOf(".") + 1) > 1 Then
                            strErrMsg = strErrMsg + "土地面積が正しくありません。" + vbCrLf
                        End If
                    End If
                End If
            End If
            '建物面積
            If txt_building_area.Text <> "" Then
                '建物面積の入力チェック
                '数値以外は入力チェックメッセージ表示
                '小数点以下2桁以上は入力チェックメッセージ表示
                If (isNumericWithPoint(txt_building_area.Text) <> 0) Then
                    strErrMsg = strErrMsg + "建物面積が正しくありません。" + vbCrLf
                Else
                    '小数点の位置取得()
                    If txt_building_area.Text.IndexOf(".") <> -1 Then
                        ' The same rule of one decimal place applies to building area, for example
                        ' "80.25" is rejected and "80.2" is accepted.
                        If Len(txt_building_area.Text) - (txt_building_area.Text.ToString.IndexOf(".") + 1) > 1 Then
                            strErrMsg = strErrMsg + "建物面積が正しくありません。" + vbCrLf
                        End If
                    End If
                End If
            End If
            ' Parking is checked even when empty, so whether an empty value is accepted depends on
            ' checkSuuji.
            If checkSuuji(txt_parking.Text) <> 0 Then
                strErrMsg = strErrMsg + "駐車場台数が正しくありません。" + vbCrLf
            End If

            If txt_common_id.Text <> "" Then
                ' The common ID is optional. When it is entered, it must be exactly 32 characters
                ' and checkEisuu must return True; Or evaluates both conditions.
                If txt_common_id.Text.Length <> 32 Or checkEisuu(txt_common_id.Text) = False Then
                    strErrMsg = strErrMsg + "共通IDは32桁の半角英数字で入力してください。" + vbCrLf
                End If
            End If

            ' Reception, estimate, order and delivery dates all use the same three-combo checkDate
            ' test.
            If checkDate(cmb_reception_year.Text, cmb_reception_month.Text, cmb_reception_day.Text) <> 0 Then
                strErrMsg = strErrMsg + "受付日が正しくありません。" + vbCrLf
            End If


            ' The combo boxes are checked only for empty text, not for whether the text matches
            ' one of their items.
            If cmb_receptionist.Text = "" Then
                strErrMsg = strErrMsg + "受付担当者を選択してください。" + vbCrLf
            End If

            If cmb_salesman.Text = "" Then
                strErrMsg = strErrMsg + "営業担当者を選択してください。" + vbCrLf
            End If

            If cmb_construction_form.Text = "" Then
                strErrMsg = strErrMsg + "工事形態を選択してください。" + vbCrLf
            End If

            If cmb_inquiry_div.Text = "" Then
                strErrMsg = strErrMsg + "引合区分を選択してください。" + vbCrLf
            End If

            If cmb_rank.Text = "" Then
                strErrMsg = strErrMsg + "ランクを選択してください。" + vbCrLf
            End If


            If cmb_bui.Text = "" Then
                strErrMsg = strErrMsg + "部位を選択してください。" + vbCrLf
            End If

            If txt_construction_name.Text = "" Then
                strErrMsg = strErrMsg + "工事名を入力してください。" + vbCrLf
            End If

            If checkDate(cmb_receptionist_year.Text, cmb_receptionist_month.Text, cmb_receptionist_day.Text) <> 0 Then
                strErrMsg = strErrMsg + "見積日が正しくありません。" + vbCrLf
            End If

            If cmb_receptionist_name.Text = "" Then
                strErrMsg = strErrMsg + "見積担当者を入力してください。" + vbCrLf
            End If

            ' The amount and cost fields are checked only for presence; their content is not
            ' tested as a number here.
            If txt_order_money.Text = "" Then
                strErrMsg = strErrMsg + "見積金額を入力してください。" + vbCrLf
            End If

            If txt_cost.Text = "" Then
                strErrMsg = strErrMsg + "見積時原価を入力してください。" + vbCrLf
            End If


            If checkDate(cmb_order_year.Text, cmb_order_month.Text, cmb_order_day.Text) <> 0 Then
                strErrMsg = strErrMsg + "受注日が正しくありません。" + vbCrLf
            End If

            If txt_last_order_money.Text = "" Then
                strErrMsg = strErrMsg + "最終受注金額を入力してください。" + vbCrLf
            End If

            If txt_last_cost.Text = "" Then
                strErrMsg = strErrMsg + "最終原価を入力してください。" + vbCrLf
            End If

            If checkDate(cmb_delivery_year.Text, cmb_delivery_month.Text, cmb_delivery_day.Text) <> 0 Then
                strErrMsg = strErrMsg + "引き渡し完了日が正しくありません。" + vbCrLf
            End If

            ' If any message was gathered, nothing is saved. The user sees all messages together,
            ' and every entry stays on the form.
            If strErrMsg <> "" Then
                '入力エラーメッセージを表示
                Call ErrMsgDialog(strErrMsg)
            Else
                'エラーがない場合、引合DBに登録
                bolAns = regist_Inquiry()

                ' The provisional record is deleted only after regist_Inquiry reports success. On
                ' False, nothing is deleted and the form stays open.
                If bolAns = True Then
                    '仮登録データを削除
                    Call DeleteProvisional()

                    'メインフォーム取得
                    objMainWindow = Me.MdiParent
                    ' Goes back to the list of additional analysis data after a successful save.
                    objMainWindow.Event_分析対象追加データ一覧フォーム()
                End If
            End If

        Catch ex As Exception
            '例外が発生した時の処理
            objLog = New clsLog
            objLog.outErrLog(ex.Message + vbCrLf + ex.StackTrace)
            Call ErrMsgDialog_2(getErrMsg("90001", ex))
            End
        End Try

    End Sub

    '追加画面のキャンセル
    Private Sub btn_cancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_cancel.Click

        Dim objMainWindow As MainWindow
        Dim objLog As clsLog

        Try
            '分析対象追加データ一覧フォーム表示
            'メインフォーム取得
            objMainWindow = Me.MdiParent

            ' The list form is shown first, so its grid exists and holds rows before the saved
            ' scroll position is applied.
            objMainWindow.Event_分析対象追加データ一覧フォーム()

            'スクロールバー
            If objMainWindow.frmAnalysisProvisionalList.dg_provisional.RowCount > first_displayed_scrolling_row_index And first_displayed_scrolling_row_index >= 0 Then
                ' The guard above keeps the saved index between 0 and RowCount − 1, because
                ' DataGridView throws when FirstDisplayedScrollingRowIndex is set out of range.
                ' With 5 rows and a saved index of 7, the scroll position is left as it is.
                objMainWindow.frmAnalysisProvisionalList.dg_provisional.FirstDisplayedScrollingRowIndex = first_displayed_scrolling_row_index
            End If

        Catch ex As Exception
            '例外が発生した時の処理
            objLog = New clsLog
            ' Same log, dialog and End sequence as the other handlers.
            objLog.outErrLog(ex.Message + vbCrLf + ex.StackTrace)
            Call ErrMsgDialog_2(getErrMsg("90001", ex))
            End
        End Try

    End Sub

    '顧客情報をクリア
    Private Sub btn_cust_clear_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        '顧客情報をクリア
        clearCustomerValue()
        '物件情報をクリア
        clearHouseValue()
        '入力可とする
        txt_cust_name.Enabled = True
        ' Both the customer and property values are cleared first; then name and kana are made
        ' editable again so a different customer can be typed in.
        txt_cust_name_kana.Enabled = True

    End Sub

    '物件クリア
    Private Sub btn_house_clear_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_house_clear.Click

        'メッセージ表示
        MsgBox("物件情報を新規の物件情報として登録します。", MsgBoxStyle.Information, "物件新規登録")

        '物件情報をクリア
        clearHouseValue()

        '物件情報が入力可に変更
        setControlEnabled(True)

        ' The same notice is also put in lbl_msg, so it stays visible after the message box
        ' closes, and the property fields are made editable.
        lbl_msg.Text = "物件情報を新規の物件情報として登録します。"
    End Sub

    Private Sub btn_intr_clear_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ' Clears only the introducer values, leaving the customer and property fields as they are.
        clearIntroducerValue()
    End Sub

End Class
