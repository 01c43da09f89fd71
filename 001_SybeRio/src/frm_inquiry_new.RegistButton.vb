' Validates the inquiry entry form when the register button is clicked and, if every check passes,
' saves the inquiry and refreshes the list in the parent window. Every field check runs first, and
' each failure appends one message line to a single string, so the user sees all problems together
' in one dialog. Only when that string is empty does the handler go on to confirmation prompts for
' possible duplicate customers, houses and introducers; declining any prompt ends the click
' without saving. It then rejects a customer who is also the introducer, calls regist_Inquiry, and
' on success asks the MDI parent to refresh. Any exception is logged and reported, and then the
' application ends.
Partial Public Class frm_inquiry_new
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' The checkers used here (checkZenkakuKana, checkSuuji, checkPhoneNumder, checkMail,
    ''' checkDate, isNumericWithPoint) count as failures when they return True, since True is what
    ''' adds a message. checkEisuu works the other way and must return True for a valid ID.
    ''' </summary>
    Private Sub btn_regist_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_regist.Click
        Try
            ' Collects every validation failure, each ending in vbCrLf. It stays empty only if
            ' every check passes, and that is the only way to reach registration. The same message
            ' can appear twice, for example when both halves of a postal code fail checkSuuji.
            Dim errMsg As String = ""

            ' Holds the result of regist_Inquiry and is read only after that call, so it needs no
            ' initial value.
            Dim registFlg As Boolean

            If txt_cust_name.Text = "" Then
                errMsg = errMsg & "顧客基本情報の氏名を入力してください。" & vbCrLf
            End If
            If txt_cust_name_kana.Text = "" Then
                errMsg = errMsg & "顧客基本情報のカナを入力してください。" & vbCrLf
            Else
                ' The kana format check runs only when the field is non-empty, so a blank field
                ' gives only the "please enter" message and not a second message as well.
                If checkZenkakuKana(txt_cust_name_kana.Text) Then
                    errMsg = errMsg & "顧客基本情報のカナが正しくありません。" & vbCrLf
                End If
            End If
            ' Both halves of the postal code are required. Because of Or, either half being blank
            ' gives one message and skips the digit checks.
            If txt_cust_zip_top.Text = "" Or txt_cust_zip_bottom.Text = "" Then
                errMsg = errMsg & "顧客基本情報の郵便番号を入力してください。" & vbCrLf
            Else
                If checkSuuji(txt_cust_zip_top.Text) Then
                    errMsg = errMsg & "顧客基本情報の郵便番号が正しくありません。" & vbCrLf
                End If
                If checkSuuji(txt_cust_zip_bottom.Text) Then
                    errMsg = errMsg & "顧客基本情報の郵便番号が正しくありません。" & vbCrLf
                End If
            End If
            If txt_cust_address1.Text = "" Then
                errMsg = errMsg & "顧客基本情報のお客様住所を入力してください。" & vbCrLf
            End If

            ' All three parts of phone 1 are required. The parts are first checked together by
            ' checkPhoneNumder, and each part is checked for digits only if that passes. A bad
            ' number therefore gives either one combined message or up to three per-part messages,
            ' never both kinds.
            If txt_cust_phone_top.Text = "" Or txt_cust_phone_middle.Text = "" Or txt_cust_phone_bottom.Text = "" Then
                errMsg = errMsg & "顧客基本情報の電話番号1を入力してください。" & vbCrLf
            Else
                If checkPhoneNumder(txt_cust_phone_top.Text, txt_cust_phone_middle.Text, txt_cust_phone_bottom.Text) Then
                    errMsg = errMsg & "顧客基本情報の電話番号1が正しくありません。" & vbCrLf
                Else
                    If checkSuuji(txt_cust_phone_top.Text) Then
                        errMsg = errMsg & "顧客基本情報の電話番号1が正しくありません。" & vbCrLf
                    End If
                    If checkSuuji(txt_cust_phone_middle.Text) Then
                        errMsg = errMsg & "顧客基本情報の電話番号1が正しくありません。" & vbCrLf
                    End If
                    If checkSuuji(txt_cust_phone_bottom.Text) Then
                        errMsg = errMsg & "顧客基本情報の電話番号1が正しくありません。" & vbCrLf
                    End If
                End If
            End If
            ' Phone 2 and fax have no emptiness check of their own, so checkPhoneNumder and
            ' checkSuuji decide whether blank parts are accepted.
            If checkPhoneNumder(txt_cust_mobile_top.Text, txt_cust_mobile_middle.Text, txt_cust_mobile_bottom.Text) Then
                errMsg = errMsg & "顧客基本情報の電話番号2が正しくありません。" & vbCrLf
            Else
                If checkSuuji(txt_cust_mobile_top.Text) Then
                    errMsg = errMsg & "顧客基本情報の電話番号2が正しくありません。" & vbCrLf
                End If
                If checkSuuji(txt_cust_mobile_middle.Text) Then
                    errMsg = errMsg & "顧客基本情報の電話番号2が正しくありません。" & vbCrLf
                End If
                If checkSuuji(txt_cust_mobile_bottom.Text) Then
                    errMsg = errMsg & "顧客基本情報の電話番号2が正しくありません。" & vbCrLf
                End If
            End If
            If checkPhoneNumder(txt_cust_fax_top.Text, txt_cust_fax_middle.Text, txt_cust_fax_bottom.Text) Then
                errMsg = errMsg & "顧客基本情報のFAXが正しくありません。" & vbCrLf
            Else
                If checkSuuji(txt_cust_fax_top.Text) Then
                    errMsg = errMsg & "顧客基本情報のFAXが正しくありません。" & vbCrLf
                End If
                If checkSuuji(txt_cust_fax_middle.Text) Then
                    errMsg = errMsg & "顧客基本情報のFAXが正しくありません。" & vbCrLf
                End If
                If checkSuuji(txt_cust_fax_bottom.Text) Then
                    errMsg = errMsg & "顧客基本情報のFAXが正しくありません。" & vbCrLf
                End If
            End If
            ' The two halves of the mail address are checked separately, so each invalid half adds
            ' its own identical line.
            If checkMail(txt_cust_mail_top.Text) Then
                errMsg = errMsg & "顧客基本情報のメールアドレスが正しくありません。" & vbCrLf
            End If
            If checkMail(txt_cust_mail_bottom.Text) Then
                errMsg = errMsg & "顧客基本情報のメールアドレスが正しくありません。" & vbCrLf
            End If
            ' The birth date comes from the three combo box texts. No emptiness test comes first,
            ' so checkDate decides whether blanks are accepted.
            If checkDate(cmb_year.Text, cmb_month.Text, cmb_day.Text) Then
                errMsg = errMsg & "生年月日が正しくありません。" & vbCrLf
            End If

            ' The house block follows the customer block: name, postal code and address are
            ' required, while phone and fax are checked only for format.
            If txt_house_name.Text = "" Then
                errMsg = errMsg & "物件名を入力してください。" & vbCrLf
            End If
            If txt_house_zip_top.Text = "" Or txt_house_zip_bottom.Text = "" Then
                errMsg = errMsg & "物件郵便番号を入力してください。" & vbCrLf
            Else
                If checkSuuji(txt_house_zip_top.Text) Then
                    errMsg = errMsg & "物件郵便番号が正しくありません。" & vbCrLf
                End If
                If checkSuuji(txt_house_zip_bottom.Text) Then
                    errMsg = errMsg & "物件郵便番号が正しくありません。" & vbCrLf
                End If
            End If
            If txt_house_address1.Text = "" Then
                errMsg = errMsg & "物件住所を入力してください。" & vbCrLf
            End If
            If checkPhoneNumder(txt_house_phone_top.Text, txt_house_phone_middle.Text, txt_house_phone_bottom.Text) Then
                errMsg = errMsg & "物件電話番号が正しくありません。" & vbCrLf
            Else
                If checkSuuji(txt_house_phone_top.Text) Then
                    errMsg = errMsg & "物件電話番号が正しくありません。" & vbCrLf
                End If
                If checkSuuji(txt_house_phone_middle.Text) Then
                    errMsg = errMsg & "物件電話番号が正しくありません。" & vbCrLf
                End If
                If checkSuuji(txt_house_phone_bottom.Text) Then
                    errMsg = errMsg & "物件電話番号が正しくありません。" & vbCrLf
                End If
            End If
            If checkPhoneNumder(txt_house_fax_top.Text, txt_house_fax_middle.Text, txt_house_fax_bottom.Text) Then
                errMsg = errMsg & "物件FAXが正しくありません。" & vbCrLf
            Else
                If checkSuuji(txt_house_fax_top.Text) Then
                    errMsg = errMsg & "物件FAXが正しくありません。" & vbCrLf
                End If
                If checkSuuji(txt_house_fax_middle.Text) Then
                    errMsg = errMsg & "物件FAXが正しくありません。" & vbCrLf
                End If
                If checkSuuji(txt_house_fax_bottom.Text) Then
                    errMsg = errMsg & "物件FAXが正しくありません。" & vbCrLf
                End If
            End If

            ' Land area is optional. When it is given, it must pass isNumericWithPoint and have at
            ' most one digit after the first decimal point.
            If txt_land_area.Text <> "" Then
                If isNumericWithPoint(txt_land_area.Text) Then
                    errMsg = errMsg & "土地面積が正しくありません。" & vbCrLf
                Else
                    If txt_land_area.Text.IndexOf(".") <> -1 Then
                        ' Counts the characters after the first point. For "123.45", Len is 6 and
                        ' IndexOf is 3, so 6 - 4 = 2 > 1 and the value is rejected. "123.4" gives
                        ' 1 and passes, and "123." gives 0 and also passes.
                        If Len(txt_land_area.Text) - (txt_land_area.Text.ToString.IndexOf(".") + 1) > 1 Then
                            errMsg = errMsg & "土地面積が正しくありません。" & vbCrLf
                        End If
                    End If
                End If
            End If

            ' Building area follows the same rule as land area: optional, numeric, and at most one
            ' decimal digit.
            If txt_building_area.Text <> "" Then
                If isNumericWithPoint(txt_building_area.Text) Then
                    errMsg = errMsg & "建物面積が正しくありません。" & vbCrLf
                Else
                    If txt_building_area.Text.IndexOf(".") <> -1 Then
                        If Len(txt_building_area.Text) - (txt_building_area.Text.ToString.IndexOf(".") + 1) > 1 Then
                            errMsg = errMsg & "建物面積が正しくありません。" & vbCrLf
                        End If
                    End If
                End If
            End If

            If checkSuuji(txt_parking.Text) Then
                errMsg = errMsg & "駐車場台数が正しくありません。" & vbCrLf
            End If

            If txt_common_id.Text <> "" Then
                ' A non-empty common ID must be exactly 32 characters long and pass checkEisuu,
                ' and either failure adds the single message. Or evaluates both sides, so
                ' checkEisuu runs even when the length is already wrong.
                If txt_common_id.Text.Length <> 32 Or checkEisuu(txt_common_id.Text) <> True Then
                    errMsg = errMsg & "共通IDは32桁の半角英数字で入力してください。" & vbCrLf
                End If
            End If

            ' The introducer fields are checked only for format here, and none of them is
            ' required.
            If checkSuuji(txt_intr_customer_cd.Text) Then
                errMsg = errMsg & "顧客コードが正しくありません。" & vbCrLf
            End If
            If checkZenkakuKana(txt_intr_name_kana.Text) Then
                errMsg = errMsg & "紹介者カナが正しくありません。" & vbCrLf
            End If
            If checkSuuji(txt_intr_zip_top.Text) Then
                errMsg = errMsg & "紹介者郵便番号が正しくありません。" & vbCrLf
            End If
            If checkSuuji(txt_intr_zip_bottom.Text) Then
                errMsg = errMsg & "紹介者郵便番号が正しくありません。" & vbCrLf
            End If
            If checkPhoneNumder(txt_intr_phone_top.Text, txt_intr_phone_middle.Text, txt_intr_phone_bottom.Text) Then
                errMsg = errMsg & "紹介者電話番号1が正しくありません。" & vbCrLf
            Else
                If checkSuuji(txt_intr_phone_top.Text) Then
                    errMsg = errMsg & "紹介者電話番号1が正しくありません。" & vbCrLf
                End If
                If checkSuuji(txt_intr_phone_middle.Text) Then
                    errMsg = errMsg & "紹介者電話番号1が正しくありません。" & vbCrLf
                End If
                If checkSuuji(txt_intr_phone_bottom.Text) Then
                    errMsg = errMsg & "紹介者電話番号1が正しくありません。" & vbCrLf
                End If
            End If
            If checkPhoneNumder(txt_intr_mobile_top.Text, txt_intr_mobile_middle.Text, txt_intr_mobile_bottom.Text) Then
                errMsg = errMsg & "紹介者電話番号2が正しくありません。" & vbCrLf
            Else
                If checkSuuji(txt_intr_mobile_top.Text) Then
                    errMsg = errMsg & "紹介者電話番号2が正しくありません。" & vbCrLf
                End If
                If checkSuuji(txt_intr_mobile_middle.Text) Then
                    errMsg = errMsg & "紹介者電話番号2が正しくありません。" & vbCrLf
                End If
                If checkSuuji(txt_intr_mobile_bottom.Text) Then
                    errMsg = errMsg & "紹介者電話番号2が正しくありません。" & vbCrLf
                End If
            End If
            If checkPhoneNumder(txt_intr_fax_top.Text, txt_intr_fax_middle.Text, txt_intr_fax_bottom.Text) Then
                errMsg = errMsg & "紹介者FAXが正しくありません。" & vbCrLf
            Else
                If checkSuuji(txt_intr_fax_top.Text) Then
                    errMsg = errMsg & "紹介者FAXが正しくありません。" & vbCrLf
                End If
                If checkSuuji(txt_intr_fax_middle.Text) Then
                    errMsg = errMsg & "紹介者FAXが正しくありません。" & vbCrLf
                End If
                If checkSuuji(txt_intr_fax_bottom.Text) Then
                    errMsg = errMsg & "紹介者FAXが正しくありません。" & vbCrLf
                End If
            End If

            ' The reception date and the five combo boxes below are needed. The combos are checked
            ' only for non-empty text, not against their item lists.
            If checkDate(cmb_reception_year.Text, cmb_reception_month.Text, cmb_reception_day.Text) Then
                errMsg = errMsg & "受付日が正しくありません。" & vbCrLf
            End If
            If cmb_receptionist.Text = "" Then
                errMsg = errMsg & "受付担当者を選択してください。" & vbCrLf
            End If
            If cmb_salesman.Text = "" Then
                errMsg = errMsg & "営業担当者を選択してください。" & vbCrLf
            End If
            If cmb_construction_form.Text = "" Then
                errMsg = errMsg & "工事形態を選択してください。" & vbCrLf
            End If
            If cmb_inquiry_div.Text = "" Then
                errMsg = errMsg & "引合区分を選択してください。" & vbCrLf
            End If
            If cmb_rank.Text = "" Then
                errMsg = errMsg & "ランクを選択してください。" & vbCrLf
            End If

            'エラーが無かった場合、登録処理へと進む
            If errMsg <> "" Then
                ' Shows all collected messages in one dialog and leaves without saving anything.
                ErrMsgDialog(errMsg)
                Exit Sub
            Else

                'すでに顧客がいる場合
                If txt_cust_customer_cd.Text <> "" Then
                    '顧客重複チェック
                    Dim custPhoneStr As String = txt_cust_phone_top.Text & "-" & txt_cust_phone_middle.Text & "-" & txt_cust_phone_bottom.Text
                    ' Existing-customer path: the entered phone is joined as top-middle-bottom
                    ' with hyphens and passed along with the name and customer code. A False
                    ' result is treated as a duplicate, and the user can stop here with No.
                    If checkCustomerName(txt_cust_name.Text, txt_cust_customer_cd.Text, custPhoneStr) = False Then
                        'NOを押したら止まる
                        If MsgBox("同じ氏名・電話番号1の顧客が既に登録されています。登録を続けてよろしいでしょうか？", MsgBoxStyle.YesNo + MsgBoxStyle.Question + MsgBoxStyle.Critical, "顧客情報登録確認") = MsgBoxResult.No Then
                            Exit Sub
                        End If
                    End If

                    '2008/02/22 同一顧客の場合
                    Dim i As Integer
                    ' Message for the house overwrite prompt, split over two lines with CrLf.
                    Dim h_chk_msg As String
                    h_chk_msg = "入力された物件名はすでに登録されています。このまま登録すると、" & ControlChars.CrLf
                    h_chk_msg = h_chk_msg & "既存の物件情報に上書きします。よろしいですか？"

                    ' The house duplicate lookup runs only when no house code is set yet.
                    If txt_house_cd.Text = "" Then
                        ' A nonzero i is treated as the code of an existing house with this name
                        ' for this customer. Zero means no match, and registration continues as a
                        ' new house.
                        i = checkChohukuHouse(txt_cust_customer_cd.Text, txt_house_name.Text)
                        If i <> 0 Then
                            If MsgBox(h_chk_msg, MsgBoxStyle.OkCancel + MsgBoxStyle.Information, "引合登録") = MsgBoxResult.Ok Then
                                ' Accepting the prompt stores the found code as text in
                                ' txt_house_cd, so the save that follows targets that existing
                                ' house. Cancel leaves without saving.
                                txt_house_cd.Text = i
                            Else
                                Exit Sub
                            End If
                        End If
                    End If


                Else
                    '該当顧客がいない場合
                    '新規顧客追加の場合

                    Dim custPhoneStr2 As String = ""

                    ' New-customer path: custPhoneStr2 starts empty and is then compared with the
                    ' entered phone, which the earlier checks make at least "x-y-z" long. The
                    ' prompt can therefore appear only if checkCustomerName fills custPhoneStr2
                    ' with a phone string. A name match with a different phone passes without a
                    ' prompt.
                    If checkCustomerName(txt_cust_name.Text, "", custPhoneStr2) = False Then
                        If custPhoneStr2 = txt_cust_phone_top.Text & "-" & txt_cust_phone_middle.Text & "-" & txt_cust_phone_bottom.Text Then
                            'NOを押したら止まる
                            If MsgBox("同じ氏名・電話番号1の顧客が既に登録されています。登録を続けてよろしいでしょうか？", _
                                               MsgBoxStyle.YesNo + MsgBoxStyle.Critical + MsgBoxStyle.Question, _
                                               "顧客情報登録確認") = MsgBoxResult.No Then
                                Exit Sub
                            End If
                        Else
                            '同姓同名で電話番号1が異なる場合、処理を抜ける（チェックなし）
                        End If
                    End If

                End If

                ' The introducer duplicate check runs only when no introducer code is set and a
                ' name or kana was typed. Only the name is passed, so a kana-only entry is looked
                ' up with an empty name.
                If txt_introducer_cd.Text = "" Then
                    '紹介者が未入力の場合
                    If txt_intr_name.Text <> "" Or txt_intr_name_kana.Text <> "" Then
                        If checkIntroducerName(txt_intr_name.Text, "") = False Then
                            'OKだったら先へ、キャンセルだったら一旦止まる
                            If MsgBox("同じ氏名の紹介者がいますが登録を続けてよろしいでしょうか？", _
                                               MsgBoxStyle.OkCancel + MsgBoxStyle.Critical + MsgBoxStyle.Question, _
                                               "紹介者情報登録確認") = MsgBoxResult.Cancel Then
                                Exit Sub
                            End If
                        End If
                    End If

                Else

                End If

                '顧客と紹介者が同じ人物でないかのチェック
                If txt_cust_customer_cd.Text <> "" And txt_customer_code.Text <> "" Then
                    ' Both codes must be non-empty before they are compared, so a new customer
                    ' with an empty code never triggers this check.
                    If txt_cust_customer_cd.Text = txt_customer_code.Text Then
                        ErrMsgDialog("顧客と紹介者が同じ人物での登録ができません。")
                        Exit Sub
                    End If
                End If


                ' regist_Inquiry does the actual save, and the list is refreshed only when it
                ' returns True.
                registFlg = regist_Inquiry()

                If registFlg Then

                    '一覧に反映
                    Dim mainWin As MainWindow
                    ' MdiParent is converted to MainWindow, so this form must be open as an MDI
                    ' child of a MainWindow. Otherwise the refresh call raises an exception, which
                    ' ends up in the Catch below.
                    mainWin = Me.MdiParent
                    mainWin.Event_営業情報一覧フォーム登録反映()

                End If

            End If

        Catch ex As Exception
            ' Any exception from validation, the prompts or saving lands here. The message and
            ' stack trace go to the log, the user sees the error text for code "90001", and End
            ' then closes the whole application instead of returning to the form.
            Dim cLog As clsLog = New clsLog
            cLog.outErrLog(ex.Message & vbCrLf & ex.StackTrace)
            ErrMsgDialog_2(getErrMsg("90001", ex))
            End
        End Try

    End Sub

End Class
