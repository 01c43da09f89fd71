Public Class frm_customer_regist
    ''' <summary>
    ''' Validates every input field, collects all failures into one message, checks for an existing
    ''' customer with the same name, and then copies the entries onto the registration confirmation
    ''' form held by the MDI parent. Nothing moves to the confirmation form while any check fails.
    ''' </summary>
    Private Sub btn_confirm_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_confirm.Click

        Try

            Dim strErr As String

            Dim ret As MsgBoxResult
            ' obj comes from MdiParent further down. If this form is not an MDI child of a
            ' MainWindow, obj is Nothing, and the first member call throws into the Catch block at
            ' the end.
            Dim obj As MainWindow
            '入力チェック処理へ
            strErr = ""
            If txt_name.Text = "" Then
                strErr = strErr & "氏名を入力してください。" & vbCrLf
            End If

            If txt_name_kana.Text = "" Then
                strErr = strErr & "カナを入力してください。" & vbCrLf
            Else
                ' A True result from the helper counts as a failure here. The same holds for
                ' checkSuuji, checkPhoneNumder, checkMail and checkDate below. The kana format is
                ' checked only when the field is non-empty, so an empty field gets just the
                ' "please enter" message.
                If checkZenkakuKana(txt_name_kana.Text) Then
                    strErr = strErr & "カナが正しくありません。" & vbCrLf
                End If
            End If

            ' The customer postal code is required. If either half is blank, only the
            ' missing-input message is added and the digit checks are skipped.
            If txt_zip_top.Text = "" Or txt_zip_bottom.Text = "" Then
                strErr = strErr & "郵便番号を入力してください。" & vbCrLf
            Else
                If checkSuuji(txt_zip_top.Text) Then
                    strErr = strErr & "郵便番号が正しくありません。" & vbCrLf
                End If

                If checkSuuji(txt_zip_bottom.Text) Then
                    strErr = strErr & "郵便番号が正しくありません。" & vbCrLf
                End If
            End If

            If txt_address.Text = "" Then
                strErr = strErr & "お客様住所を入力してください。" & vbCrLf
            End If

            ' Phone 1 is required in all three parts. Blank parts are caught here, and the
            ' per-part digit checks run only when all three are filled.
            If txt_phone_top.Text = "" Or txt_phone_middle.Text = "" Or txt_phone_bottom.Text = "" Then
                strErr = strErr & "電話番号1を入力してください。" & vbCrLf
            Else
                If checkSuuji(txt_phone_top.Text) Then
                    strErr = strErr & "電話番号1が正しくありません。" & vbCrLf
                End If

                If checkSuuji(txt_phone_middle.Text) Then
                    strErr = strErr & "電話番号1が正しくありません。" & vbCrLf
                End If

                If checkSuuji(txt_phone_bottom.Text) Then
                    strErr = strErr & "電話番号1が正しくありません。" & vbCrLf
                End If
            End If

            ' Phone 2, FAX and the workplace numbers use checkPhoneNumder on the three parts
            ' rather than a plain blank test. A True result adds the "please enter" message in
            ' place of the digit checks. So whether a blank number counts as missing depends on
            ' that helper.
            If checkPhoneNumder(txt_mobile_top.Text, txt_mobile_middle.Text, txt_mobile_bottom.Text) Then
                strErr = strErr & "電話番号2を入力してください。" & vbCrLf
            Else
                If checkSuuji(txt_mobile_top.Text) Then
                    strErr = strErr & "電話番号2が正しくありません。" & vbCrLf
                End If

                If checkSuuji(txt_mobile_middle.Text) Then
                    strErr = strErr & "電話番号2が正しくありません。" & vbCrLf
                End If

                If checkSuuji(txt_mobile_bottom.Text) Then
                    strErr = strErr & "電話番号2が正しくありません。" & vbCrLf
                End If
            End If

            If checkPhoneNumder(txt_fax_top.Text, txt_fax_middle.Text, txt_fax_bottom.Text) Then
                strErr = strErr & "FAXを入力してください。" & vbCrLf
            Else

                If checkSuuji(txt_fax_top.Text) Then
                    strErr = strErr & "FAXが正しくありません。" & vbCrLf
                End If

                If checkSuuji(txt_fax_middle.Text) Then
                    strErr = strErr & "FAXが正しくありません。" & vbCrLf
                End If

                If checkSuuji(txt_fax_bottom.Text) Then
                    strErr = strErr & "FAXが正しくありません。" & vbCrLf
                End If
            End If

            ' Each half of the address is passed to checkMail separately. A failure in both halves
            ' adds the message twice.
            If checkMail(txt_mail_top.Text) Then
                strErr = strErr & "メールアドレスが正しくありません。" & vbCrLf
            End If

            If checkMail(txt_mail_bottom.Text) Then
                strErr = strErr & "メールアドレスが正しくありません。" & vbCrLf
            End If

            ' The three combo-box texts for year, month and day are checked together as a single
            ' date.
            If checkDate(cmb_year.Text, cmb_month.Text, cmb_day.Text) Then
                strErr = strErr & "生年月日が正しくありません。" & vbCrLf
            End If

            ' The workplace postal code has no blank test, only the digit check on each half.
            ' Whether an empty half passes therefore rests entirely on checkSuuji.
            If checkSuuji(txt_job_zip_top.Text) Then
                strErr = strErr & "勤務先郵便番号が正しくありません。" & vbCrLf
            End If

            If checkSuuji(txt_job_zip_bottom.Text) Then
                strErr = strErr & "勤務先郵便番号が正しくありません。" & vbCrLf
            End If

            If checkPhoneNumder(txt_job_phone_top.Text, txt_job_phone_middle.Text, txt_job_phone_bottom.Text) Then
                strErr = strErr & "勤務先電話番号を入力してください。" & vbCrLf
            Else
                If checkSuuji(txt_job_phone_top.Text) Then
                    strErr = strErr & "勤務先電話番号が正しくありません。" & vbCrLf
                End If

                If checkSuuji(txt_job_phone_middle.Text) Then
                    strErr = strErr & "勤務先電話番号が正しくありません。" & vbCrLf
                End If

                If checkSuuji(txt_job_phone_bottom.Text) Then
                    strErr = strErr & "勤務先電話番号が正しくありません。" & vbCrLf
                End If
            End If

            If checkPhoneNumder(txt_job_direct_top.Text, txt_job_direct_middle.Text, txt_job_direct_bottom.Text) Then
                strErr = strErr & "直通を入力してください。" & vbCrLf
            Else
                If checkSuuji(txt_job_direct_top.Text) Then
                    strErr = strErr & "直通が正しくありません。" & vbCrLf
                End If

                If checkSuuji(txt_job_direct_middle.Text) Then
                    strErr = strErr & "直通が正しくありません。" & vbCrLf
                End If

                If checkSuuji(txt_job_direct_bottom.Text) Then
                    strErr = strErr & "直通が正しくありません。" & vbCrLf
                End If
            End If

            If checkPhoneNumder(txt_job_fax_top.Text, txt_job_fax_middle.Text, txt_job_fax_bottom.Text) Then
                strErr = strErr & "勤務先FAXを入力してください。" & vbCrLf
            Else
                If checkSuuji(txt_job_fax_top.Text) Then
                    strErr = strErr & "勤務先FAXが正しくありません。" & vbCrLf
                End If

                If checkSuuji(txt_job_fax_middle.Text) Then
                    strErr = strErr & "勤務先FAXが正しくありません。" & vbCrLf
                End If

                If checkSuuji(txt_job_fax_bottom.Text) Then
                    strErr = strErr & "勤務先FAXが正しくありません。" & vbCrLf
                End If
            End If

            If checkMail(txt_job_mail_top.Text) Then
                strErr = strErr & "勤務先メールアドレスが正しくありません。" & vbCrLf
            End If

            If checkMail(txt_job_mail_bottom.Text) Then
                strErr = strErr & "勤務先メールアドレスが正しくありません。" & vbCrLf
            End If

            ' Any collected message blocks the transition. The user sees all errors in one dialog
            ' and stays on this form with the entries intact.
            If strErr <> "" Then
                ErrMsgDialog(strErr)
            Else
                ' existingPhone starts empty and is compared after the call. So it matters only if
                ' checkCustomerName sets it.
                Dim existingPhone As String = ""
                '同名チェック
                If Not checkCustomerName(txt_name.Text, "", existingPhone) Then
                    Select Case existingPhone
                        ' Only an exact match with phone 1 joined by hyphens triggers the warning,
                        ' for example "03-1234-5678" against parts "03", "1234", "5678". A
                        ' same-named customer with a different phone matches Case Else and
                        ' continues silently.
                        Case txt_phone_top.Text & "-" & txt_phone_middle.Text & "-" & txt_phone_bottom.Text
                            ret = MsgBox("同じ氏名・電話番号1の顧客が既に登録されています。登録を続けてよろしいでしょうか？", MsgBoxStyle.Exclamation Or MsgBoxStyle.YesNo, "顧客情報登録確認")
                            ' Choosing No returns before anything is copied, so the registration
                            ' form stays as it is.
                            If ret = vbNo Then
                                Exit Sub
                            End If
                        Case Else
                    End Select
                End If
                '登録確認フォームを表示

                obj = MdiParent
                ' This runs before the assignments. The copies below then write into whatever
                ' frmCustomerConfirem instance MainWindow holds after this call.
                obj.Event_顧客個別登録確認フォーム()
                ' The values are read through MainWindow's frmCustomerRegist reference, not
                ' through Me. The copy therefore reflects the instance that MainWindow holds.
                obj.frmCustomerConfirem.lbl_customer_cd.Text = obj.frmCustomerRegist.txt_customer_cd.Text
                obj.frmCustomerConfirem.lbl_recognition.Text = obj.frmCustomerRegist.txt_recognition.Text
                obj.frmCustomerConfirem.txt_name.Text = obj.frmCustomerRegist.txt_name.Text
                obj.frmCustomerConfirem.txt_name_kana.Text = obj.frmCustomerRegist.txt_name_kana.Text
                ' The postal code is joined with a hyphen without an emptiness test, unlike the
                ' optional fields below. Validation above has already required both halves.
                obj.frmCustomerConfirem.lbl_zip.Text = obj.frmCustomerRegist.txt_zip_top.Text & "-" & obj.frmCustomerRegist.txt_zip_bottom.Text
                obj.frmCustomerConfirem.txt_address.Text = obj.frmCustomerRegist.txt_address.Text
                obj.frmCustomerConfirem.txt_address2.Text = obj.frmCustomerRegist.txt_address2.Text
                ' Optional numbers are joined only when at least one part is filled, so an empty
                ' number shows as "" instead of "--". If only some parts are filled, the result
                ' keeps empty segments, for example "03--".
                If obj.frmCustomerRegist.txt_phone_top.Text <> "" Or obj.frmCustomerRegist.txt_phone_middle.Text <> "" Or obj.frmCustomerRegist.txt_phone_bottom.Text <> "" Then
                    obj.frmCustomerConfirem.lbl_phone.Text = obj.frmCustomerRegist.txt_phone_top.Text & "-" & obj.frmCustomerRegist.txt_phone_middle.Text & "-" & obj.frmCustomerRegist.txt_phone_bottom.Text
                Else
                    obj.frmCustomerConfirem.lbl_phone.Text = ""
                End If
                If obj.frmCustomerRegist.txt_fax_top.Text <> "" Or obj.frmCustomerRegist.txt_fax_middle.Text <> "" Or obj.frmCustomerRegist.txt_fax_bottom.Text <> "" Then
                    obj.frmCustomerConfirem.lbl_fax.Text = obj.frmCustomerRegist.txt_fax_top.Text & "-" & obj.frmCustomerRegist.txt_fax_middle.Text & "-" & obj.frmCustomerRegist.txt_fax_bottom.Text
                Else
                    obj.frmCustomerConfirem.lbl_fax.Text = ""
                End If
                If obj.frmCustomerRegist.txt_mobile_top.Text <> "" Or obj.frmCustomerRegist.txt_mobile_middle.Text <> "" Or obj.frmCustomerRegist.txt_mobile_bottom.Text <> "" Then
                    obj.frmCustomerConfirem.lbl_mobile.Text = obj.frmCustomerRegist.txt_mobile_top.Text & "-" & obj.frmCustomerRegist.txt_mobile_middle.Text & "-" & obj.frmCustomerRegist.txt_mobile_bottom.Text
                Else
                    obj.frmCustomerConfirem.lbl_mobile.Text = ""
                End If
                ' The mail address is rebuilt with "@" between the two halves whenever either half
                ' is filled. A lone first half "taro" becomes "taro@".
                If obj.frmCustomerRegist.txt_mail_top.Text <> "" Or obj.frmCustomerRegist.txt_mail_bottom.Text <> "" Then
                    obj.frmCustomerConfirem.lbl_mail.Text = obj.frmCustomerRegist.txt_mail_top.Text & "@" & obj.frmCustomerRegist.txt_mail_bottom.Text
                Else
                    obj.frmCustomerConfirem.lbl_mail.Text = ""
                End If
                ' Only the year decides whether a birthday is shown. Month and day are appended as
                ' typed, for example "1980/4/1".
                If obj.frmCustomerRegist.cmb_year.Text = "" Then
                    obj.frmCustomerConfirem.lbl_birthday.Text = ""
                Else
                    obj.frmCustomerConfirem.lbl_birthday.Text = obj.frmCustomerRegist.cmb_year.Text & "/" & obj.frmCustomerRegist.cmb_month.Text & "/" & obj.frmCustomerRegist.cmb_day.Text
                End If
                obj.frmCustomerConfirem.lbl_sex.Text = obj.frmCustomerRegist.cmb_sex.Text
                obj.frmCustomerConfirem.lbl_kind.Text = obj.frmCustomerRegist.cmb_kind.Text
                obj.frmCustomerConfirem.txt_memo.Text = obj.frmCustomerRegist.txt_memo.Text
                obj.frmCustomerConfirem.lbl_rank.Text = obj.frmCustomerRegist.cmb_cus_rank.Text
                ' The attribute captions and the chosen attribute values are copied separately.
                ' The confirmation form receives both the caption labels and the selected values.
                obj.frmCustomerConfirem.lbl_attribute.Text = obj.frmCustomerRegist.lbl_attribute.Text
                obj.frmCustomerConfirem.lbl_attribute1.Text = obj.frmCustomerRegist.lbl_attribute1.Text
                obj.frmCustomerConfirem.lbl_attribute2.Text = obj.frmCustomerRegist.lbl_attribute2.Text

                obj.frmCustomerConfirem.lbl_attribute_value.Text = obj.frmCustomerRegist.cmb_attribute.Text
                obj.frmCustomerConfirem.lbl_attribute_value1.Text = obj.frmCustomerRegist.cmb_attribute1.Text
                obj.frmCustomerConfirem.lbl_attribute_value2.Text = obj.frmCustomerRegist.cmb_attribute2.Text

                obj.frmCustomerConfirem.lbl_salesman.Text = obj.frmCustomerRegist.cmb_salesman.Text
                ' The salesman code comes from the combo box's SelectedValue, not its display
                ' text. It depends on the combo box's bound value member.
                obj.frmCustomerConfirem.lbl_salesman_cd.Text = CStr(obj.frmCustomerRegist.cmb_salesman.SelectedValue)

                obj.frmCustomerConfirem.lbl_job.Text = obj.frmCustomerRegist.cmb_job.Text
                obj.frmCustomerConfirem.lbl_corp_name.Text = obj.frmCustomerRegist.txt_corp_name.Text
                obj.frmCustomerConfirem.lbl_section.Text = obj.frmCustomerRegist.txt_section.Text
                obj.frmCustomerConfirem.lbl_post.Text = obj.frmCustomerRegist.txt_post.Text
                ' The workplace postal code follows the same rule as the optional numbers. It is
                ' joined with a hyphen only when a half is filled, otherwise it is left empty.
                If obj.frmCustomerRegist.txt_job_zip_top.Text <> "" Or obj.frmCustomerRegist.txt_job_zip_bottom.Text <> "" Then
                    obj.frmCustomerConfirem.lbl_job_zip.Text = obj.frmCustomerRegist.txt_job_zip_top.Text & "-" & obj.frmCustomerRegist.txt_job_zip_bottom.Text
                Else
                    obj.frmCustomerConfirem.lbl_job_zip.Text = ""
                End If
                obj.frmCustomerConfirem.txt_job_address.Text = obj.frmCustomerRegist.txt_job_address.Text
                obj.frmCustomerConfirem.txt_job_address2.Text = obj.frmCustomerRegist.txt_job_address2.Text
                If obj.frmCustomerRegist.txt_job_phone_top.Text <> "" Or obj.frmCustomerRegist.txt_job_phone_middle.Text <> "" Or obj.frmCustomerRegist.txt_job_phone_bottom.Text <> "" Then
                    obj.frmCustomerConfirem.lbl_job_phone.Text = obj.frmCustomerRegist.txt_job_phone_top.Text & "-" & obj.frmCustomerRegist.txt_job_phone_middle.Text & "-" & obj.frmCustomerRegist.txt_job_phone_bottom.Text
                Else
                    obj.frmCustomerConfirem.lbl_job_phone.Text = ""
                End If
                If obj.frmCustomerRegist.txt_job_direct_top.Text <> "" Or obj.frmCustomerRegist.txt_job_direct_middle.Text <> "" Or obj.frmCustomerRegist.txt_job_direct_bottom.Text <> "" Then
                    obj.frmCustomerConfirem.lbl_job_direct.Text = obj.frmCustomerRegist.txt_job_direct_top.Text & "-" & obj.frmCustomerRegist.txt_job_direct_middle.Text & "-" & obj.frmCustomerRegist.txt_job_direct_bottom.Text
                Else
                    obj.frmCustomerConfirem.lbl_job_direct.Text = ""
                End If
                If obj.frmCustomerRegist.txt_job_fax_top.Text <> "" Or obj.frmCustomerRegist.txt_job_fax_middle.Text <> "" Or obj.frmCustomerRegist.txt_job_fax_bottom.Text <> "" Then
                    obj.frmCustomerConfirem.lbl_job_fax.Text = obj.frmCustomerRegist.txt_job_fax_top.Text & "-" & obj.frmCustomerRegist.txt_job_fax_middle.Text & "-" & obj.frmCustomerRegist.txt_job_fax_bottom.Text
                Else
                    obj.frmCustomerConfirem.lbl_job_fax.Text = ""
                End If
                If obj.frmCustomerRegist.txt_job_mail_top.Text <> "" Or obj.frmCustomerRegist.txt_job_mail_bottom.Text <> "" Then
                    obj.frmCustomerConfirem.lbl_job_mail.Text = obj.frmCustomerRegist.txt_job_mail_top.Text & "@" & obj.frmCustomerRegist.txt_job_mail_bottom.Text
                Else
                    obj.frmCustomerConfirem.lbl_job_mail.Text = ""
                End If
                ' This is the last copied field. No further navigation happens here after the
                ' copy.
                obj.frmCustomerConfirem.txt_job_memo.Text = obj.frmCustomerRegist.txt_job_memo.Text

                '顧客情報登録確認ダイアログへ遷移
            End If
        Catch ex As Exception
            'エラー処理
            Dim ErrLog As New clsLog
            ' The exception message and stack trace are logged before the user sees anything. The
            ' diagnostic record is kept even though the process ends right after.
            ErrLog.outErrLog(ex.Message & vbCrLf & ex.StackTrace)
            ' The dialog text is looked up by code "90001" with the exception. The following End
            ' terminates the whole application, not just this form.
            ErrMsgDialog_2(getErrMsg("90001", ex))
            End
        End Try

    End Sub

    ''' <summary>
    ''' Returns to the customer management menu through the MainWindow MDI parent. This discards
    ''' whatever was entered here without validation.
    ''' </summary>
    Private Sub btn_Customer_menu_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_Customer_menu.Click
        Dim obj As MainWindow

        Try
            '顧客管理メニューへ
            obj = MdiParent
            ' Navigation is delegated entirely to MainWindow. A missing MDI parent fails on this
            ' call and ends the application through the handler below.
            obj.Event_顧客情報管理へ()
        Catch ex As Exception
            'エラー処理
            Dim ErrLog As New clsLog
            ErrLog.outErrLog(ex.Message & vbCrLf & ex.StackTrace)
            ErrMsgDialog_2(getErrMsg("90001", ex))
            End
        End Try
    End Sub

    ''' <summary>
    ''' Address lookup for the customer's own postal code, wired to the customer-side fields.
    ''' </summary>
    Private Sub btn_customer_zip_search_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_customer_zip_search.Click

        Try

            ' The two zip halves and the current address text are passed as string values. Any
            ' change to the address box has to come from searchAddress itself, not from this call.
            searchAddress(txt_zip_top.Text, txt_zip_bottom.Text, txt_address.Text)
        Catch ex As Exception
            'エラー処理
            Dim ErrLog As New clsLog
            ErrLog.outErrLog(ex.Message & vbCrLf & ex.StackTrace)
            ErrMsgDialog_2(getErrMsg("90001", ex))
            End
        End Try

    End Sub

    ''' <summary>
    ''' Same lookup as the customer zip search, but wired to the workplace zip and address fields.
    ''' </summary>
    Private Sub btn_job_zip_search_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_job_zip_search.Click

        Try

            ' Uses the workplace fields, which carry no required-input rule. An empty half is
            ' handed to searchAddress unchanged.
            searchAddress(txt_job_zip_top.Text, txt_job_zip_bottom.Text, txt_job_address.Text)
        Catch ex As Exception
            'エラー処理
            Dim ErrLog As New clsLog
            ErrLog.outErrLog(ex.Message & vbCrLf & ex.StackTrace)
            ' Same error path as the other handlers. The error is logged, dialog code "90001" is
            ' shown, and then the application ends.
            ErrMsgDialog_2(getErrMsg("90001", ex))
            End
        End Try

    End Sub

End Class
