' Shows one customer's record, with their workplace record, in a dialog, and checks the edited
' values before closing with an OK result. The caller sets select_coustomer_cd and window_enable
' before the form loads. The Load handler binds the lookup combos, reads the customer row and the
' workplace row, and splits the stored zip, phone, fax and mail strings into separate boxes. The
' register button runs the field checks, shows all failures in one dialog, and asks for
' confirmation when checkCustomerName returns False before it sets DialogResult to OK. Each
' handler logs any exception, shows a message and ends the application.
Option Strict Off
Option Explicit On

Public Class frm_business_coustomer_info

    '顧客コード
    Public select_coustomer_cd As String

    ''' <summary>
    ''' Read only in the Load handler. False disables grp_customer and the register button for
    ''' view-only display, and True enables both. It must be set before the form is shown, because
    ''' Load is the only place that reads it.
    ''' </summary>
    Public window_enable As Boolean

    '登録ボタン
    Private Sub btn_regist_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_regist.Click

        ' Validation collects every failure into errmsg, one line per failed check, instead of
        ' stopping at the first one, so the user sees all problems at once. A helper returning
        ' True means the value failed its check.
        Try

            ' errmsg stays empty only if every check passes. Any text in it blocks the close at
            ' the end of the checks.
            Dim errmsg As String = ""

            '必須チェック
            If txt_name.Text = "" Then
                errmsg = errmsg & "氏名を入力してください。" & vbCrLf
            End If

            If txt_name_kana.Text = "" Then
                errmsg = errmsg & "カナを入力してください。" & vbCrLf
            Else
                '全角カタカナチェック
                If checkZenkakuKana(txt_name_kana.Text) Then
                    errmsg = errmsg & "カナが正しくありません。" & vbCrLf
                End If
            End If

            ' Or evaluates both sides. Either half being empty gives the single required message,
            ' and the digit checks run only when both halves have text. For example, "123" and ""
            ' give one required message and no digit check.
            If txt_zip_top.Text = "" Or txt_zip_bottom.Text = "" Then
                errmsg = errmsg & "郵便番号を入力してください。" & vbCrLf
            Else

                If checkSuuji(txt_zip_top.Text) Then
                    errmsg = errmsg & "郵便番号が正しくありません。" & vbCrLf
                End If

                If checkSuuji(txt_zip_bottom.Text) Then
                    errmsg = errmsg & "郵便番号が正しくありません。" & vbCrLf
                End If

            End If

            If txt_address1.Text = "" Then
                errmsg = errmsg & "顧客住所を入力してください。" & vbCrLf
            End If

            ' The required check for phone 1 is separate from the format checks below. A blank
            ' part can therefore add this message and then further format messages.
            If txt_phone_top.Text = "" Or txt_phone_middle.Text = "" Or txt_phone_bottom.Text = "" Then
                errmsg = errmsg & "電話番号1を入力してください。" & vbCrLf
            End If

            ' The per-part digit checks run only when checkPhoneNumder accepts the three parts
            ' together. Each failing part appends its own line, so one number can add the same
            ' message up to three times.
            If checkPhoneNumder(txt_phone_top.Text, txt_phone_middle.Text, txt_phone_bottom.Text) Then
                errmsg = errmsg & "電話番号1が正しくありません。" & vbCrLf
            Else

                If checkSuuji(txt_phone_top.Text) Then
                    errmsg = errmsg & "電話番号1が正しくありません。" & vbCrLf
                End If

                If checkSuuji(txt_phone_middle.Text) Then
                    errmsg = errmsg & "電話番号1が正しくありません。" & vbCrLf
                End If

                If checkSuuji(txt_phone_bottom.Text) Then
                    errmsg = errmsg & "電話番号1が正しくありません。" & vbCrLf
                End If

            End If

            ' Phone 2, fax and the workplace numbers have no separate required check. They go
            ' straight to checkPhoneNumder, so whether blank parts pass is decided by that helper.
            If checkPhoneNumder(txt_mobile_top.Text, txt_mobile_middle.Text, txt_mobile_bottom.Text) Then
                errmsg = errmsg & "電話番号2を入力してください。" & vbCrLf
            Else

                If checkSuuji(txt_mobile_top.Text) Then
                    errmsg = errmsg & "電話番号2が正しくありません。" & vbCrLf
                End If

                If checkSuuji(txt_mobile_middle.Text) Then
                    errmsg = errmsg & "電話番号2が正しくありません。" & vbCrLf
                End If

                If checkSuuji(txt_mobile_bottom.Text) Then
                    errmsg = errmsg & "電話番号2が正しくありません。" & vbCrLf
                End If

            End If


            If checkPhoneNumder(txt_fax_top.Text, txt_fax_middle.Text, txt_fax_bottom.Text) Then
                errmsg = errmsg & "FAXを入力してください。" & vbCrLf
            Else

                If checkSuuji(txt_fax_top.Text) Then
                    errmsg = errmsg & "FAXが正しくありません。" & vbCrLf
                End If

                If checkSuuji(txt_fax_middle.Text) Then
                    errmsg = errmsg & "FAXが正しくありません。" & vbCrLf
                End If

                If checkSuuji(txt_fax_bottom.Text) Then
                    errmsg = errmsg & "FAXが正しくありません。" & vbCrLf
                End If
            End If

            'メールアドレスチェック
            If checkMail(txt_mail_top.Text) Then
                errmsg = errmsg & "メールアドレスが正しくありません。" & vbCrLf
            End If

            If checkMail(txt_mail_bottom.Text) Then
                errmsg = errmsg & "メールアドレスが正しくありません。" & vbCrLf
            End If


            ' The three combo texts are checked together. Load puts a blank first entry in the
            ' year combo, so an unset year reaches this check as an empty string.
            If checkDate(cmb_year.Text, cmb_month.Text, cmb_day.Text) Then
                errmsg = errmsg & "生年月日が正しくありません。" & vbCrLf
            End If


            ' Each workplace zip half gets only the digit check, with no required check and no
            ' grouping, so each half reports on its own.
            If checkSuuji(txt_job_zip_top.Text) Then
                errmsg = errmsg & "勤務先 郵便番号が正しくありません。" & vbCrLf
            End If

            If checkSuuji(txt_job_zip_bottom.Text) Then
                errmsg = errmsg & "勤務先 郵便番号が正しくありません。" & vbCrLf
            End If

            If checkPhoneNumder(txt_job_phone_top.Text, txt_job_phone_middle.Text, txt_job_phone_bottom.Text) Then
                errmsg = errmsg & "勤務先 電話番号が正しくありません。" & vbCrLf
            Else

                If checkSuuji(txt_job_phone_top.Text) Then
                    errmsg = errmsg & "勤務先 電話番号が正しくありません。" & vbCrLf
                End If

                If checkSuuji(txt_job_phone_middle.Text) Then
                    errmsg = errmsg & "勤務先 電話番号が正しくありません。" & vbCrLf
                End If

                If checkSuuji(txt_job_phone_bottom.Text) Then
                    errmsg = errmsg & "勤務先 電話番号が正しくありません。" & vbCrLf
                End If

            End If

            If checkPhoneNumder(txt_job_direct_top.Text, txt_job_direct_middle.Text, txt_job_direct_bottom.Text) Then
                errmsg = errmsg & "勤務先 直通が正しくありません。" & vbCrLf
            Else

                If checkSuuji(txt_job_direct_top.Text) Then
                    errmsg = errmsg & "勤務先 直通が正しくありません。" & vbCrLf
                End If

                If checkSuuji(txt_job_direct_middle.Text) Then
                    errmsg = errmsg & "勤務先 直通が正しくありません。" & vbCrLf
                End If

                If checkSuuji(txt_job_direct_bottom.Text) Then
                    errmsg = errmsg & "勤務先 直通が正しくありません。" & vbCrLf
                End If

            End If


            If checkPhoneNumder(txt_job_fax_top.Text, txt_job_fax_middle.Text, txt_job_fax_bottom.Text) Then
                errmsg = errmsg & "勤務先 FAXが正しくありません。" & vbCrLf
            Else

                If checkSuuji(txt_job_fax_top.Text) Then
                    errmsg = errmsg & "勤務先 FAXが正しくありません。" & vbCrLf
                End If

                If checkSuuji(txt_job_fax_middle.Text) Then
                    errmsg = errmsg & "勤務先 FAXが正しくありません。" & vbCrLf
                End If

                If checkSuuji(txt_job_fax_bottom.Text) Then
                    errmsg = errmsg & "勤務先 FAXが正しくありません。" & vbCrLf
                End If

            End If


            If checkMail(txt_job_mail_top.Text) Then
                errmsg = errmsg & "勤務先 メールアドレスが正しくありません。" & vbCrLf
            End If

            If checkMail(txt_job_mail_bottom.Text) Then
                errmsg = errmsg & "勤務先 メールアドレスが正しくありません。" & vbCrLf
            End If


            ' Any message stops the handler here. The dialog lists every problem, and the form
            ' stays open with the user's input intact.
            If errmsg <> "" Then
                ErrMsgDialog(errmsg)
                Exit Sub
            End If

            '同じ氏名・電話番号がないか確認する
            Dim hantei As String = txt_phone_top.Text + "-" + _
                                          txt_phone_middle.Text + "-" + _
                                          txt_phone_bottom.Text
            ' hantei joins the three phone 1 parts with hyphens, the same layout Load splits PHONE
            ' on. For example, "03", "1234" and "5678" become "03-1234-5678". checkCustomerName
            ' receives the name, this record's code and that string, and a False result leads to
            ' the Yes/No prompt.
            If checkCustomerName(txt_name.Text, txt_customer_cd.Text, hantei) = False Then

                ' Answering No leaves the form open for further edits. Answering Yes falls through
                ' to the OK result.
                If MsgBox("同じ氏名・電話番号1の顧客が既に登録されています。登録を続けてよろしいでしょうか？", MsgBoxStyle.Exclamation + MsgBoxStyle.YesNo, "顧客情報登録確認") = MsgBoxResult.No Then
                    Exit Sub
                End If

            End If

            ' The OK DialogResult is what tells a ShowDialog caller that the input was accepted.
            ' Close then ends the dialog.
            Me.DialogResult = System.Windows.Forms.DialogResult.OK

            Me.Close()

        Catch ex As Exception
            ' The exception is logged with its message and stack trace and shown through
            ' getErrMsg. Then the End statement stops the whole application, not just this form.
            Dim logs As New clsLog
            logs.outErrLog(ex.Message + vbNewLine + ex.StackTrace)
            ErrMsgDialog_2(getErrMsg("90001", ex))
            End
        End Try


    End Sub

    '編集キャンセル
    Private Sub btn_cancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_cancel.Click
        ' The form closes without setting DialogResult, so a ShowDialog caller receives Cancel. No
        ' checks run on this path.
        Me.Close()
    End Sub

    '画面起動時の処理
    Private Sub frm_business_coustomer_info_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
        ' Order matters here: the lookup combos are bound first, so the Text values assigned later
        ' from the customer row can match their entries.
        Try

            '生年月日コンボ挿入　初期値スペース
            cmb_year.Items.Clear()
            ' The blank first item lets the birthday year show as unset. Years are then added
            ' downward from Now.Year + ADD_YEAR to START_YEAR. If START_YEAR is greater than that
            ' start value, the loop adds nothing.
            cmb_year.Items.Add("")
            For i As Integer = Now.Year + ADD_YEAR To START_YEAR Step -1
                cmb_year.Items.Add(i)
            Next

            '担当者取得
            cmb_cus_salesman.DataSource = getPersonList_sp.Tables(0)
            cmb_cus_salesman.DisplayMember = "NAME"
            cmb_cus_salesman.ValueMember = "PERSON_CD"

            '職業種別コンボ取得
            Dim cmnm As New clsCommonName
            ' Only DisplayMember is set for cmb_job, so assigning cmb_job.Text from OCCUPATION
            ' later matches entries by their displayed name.
            cmb_job.DataSource = cmnm.getOccupation().Tables(0)
            cmb_job.DisplayMember = "NAME"

            '	顧客ランク　コンボ内容取得
            cmb_cus_rank.DataSource = selectCustomerRank_sp.Tables(0)
            cmb_cus_rank.DisplayMember = "RANK_NAME"

            '顧客属性取得
            Dim ds_attr As DataSet = selectCustomerAttribute("")

            ' Each row's ATTRIBUTE_KEY picks one of three caption labels: 1 goes to lbl_attribute,
            ' 2 to lbl_attribute1 and 3 to lbl_attribute2. Other keys are ignored, and a later row
            ' with the same key overwrites the earlier caption.
            If ds_attr.Tables(0).Rows.Count > 0 Then

                For i As Integer = 0 To ds_attr.Tables(0).Rows.Count - 1

                    Select Case CInt(ds_attr.Tables(0).Rows(i).Item("ATTRIBUTE_KEY"))
                        Case 1
                            ' Item(0) is the row's first column, an Object that Option Strict Off
                            ' lets the code assign straight to Text through implicit conversion.
                            lbl_attribute.Text = ds_attr.Tables(0).Rows(i).Item(0)
                        Case 2
                            lbl_attribute1.Text = ds_attr.Tables(0).Rows(i).Item(0)
                        Case 3
                            lbl_attribute2.Text = ds_attr.Tables(0).Rows(i).Item(0)
                    End Select
                Next
            End If

            Dim ds_customer As DataSet
            ' Only Rows(0) is read. If the code matches no row, Rows(0) throws, and the Catch at
            ' the end of Load ends the application.
            ds_customer = selectCustomer_from_cd(select_coustomer_cd)

            txt_customer_cd.Text = select_coustomer_cd
            txt_recognition.Text = convertDBNull(ds_customer.Tables(0).Rows(0).Item("RECOGNITION_NUMBER"))   '顧客認識
            txt_name.Text = convertDBNull(ds_customer.Tables(0).Rows(0).Item("NAME"))                        '氏名
            txt_name_kana.Text = convertDBNull(ds_customer.Tables(0).Rows(0).Item("NAME_KANA"))              '氏名カナ

            '郵便番号
            Dim zip_code() As String
            ' Split on "-" returns one element per part. "123-4567" gives two parts, which fill
            ' top and bottom, while "1234567" gives one part, which fills top. A string with two
            ' or more hyphens matches neither branch and leaves both boxes unchanged. An empty
            ' string splits into one empty element.
            zip_code = convertDBNull(ds_customer.Tables(0).Rows(0).Item("ZIP_CODE")).Split("-")
            If zip_code.Length = 1 Then
                txt_zip_top.Text = zip_code(0)
            ElseIf zip_code.Length = 2 Then
                txt_zip_top.Text = zip_code(0)
                txt_zip_bottom.Text = zip_code(1)
            End If

            txt_address1.Text = convertDBNull(ds_customer.Tables(0).Rows(0).Item("ADDRESS1"))                '住所１
            txt_address2.Text = convertDBNull(ds_customer.Tables(0).Rows(0).Item("ADDRESS2"))                '住所２

            '電話番号
            Dim phone() As String
            phone = convertDBNull(ds_customer.Tables(0).Rows(0).Item("PHONE")).Split("-")

            ' The phone boxes are filled by part count: 1, 2 or 3 parts fill that many boxes from
            ' left to right. For example, "090-1234-5678" fills all three boxes, while four or
            ' more parts fill none. FAX, MOBILE and the workplace numbers below follow the same
            ' scheme.
            If phone.Length = 1 Then
                txt_phone_top.Text = phone(0)
            End If

            If phone.Length = 2 Then
                txt_phone_top.Text = phone(0)
                txt_phone_middle.Text = phone(1)
            End If

            If phone.Length = 3 Then
                txt_phone_top.Text = phone(0)
                txt_phone_middle.Text = phone(1)
                txt_phone_bottom.Text = phone(2)
            End If


            'FAX
            Dim fax() As String
            fax = convertDBNull(ds_customer.Tables(0).Rows(0).Item("FAX")).Split("-")

            If fax.Length = 1 Then
                txt_fax_top.Text = fax(0)
            End If
            If fax.Length = 2 Then
                txt_fax_top.Text = fax(0)
                txt_fax_middle.Text = fax(1)
            End If
            If fax.Length = 3 Then
                txt_fax_top.Text = fax(0)
                txt_fax_middle.Text = fax(1)
                txt_fax_bottom.Text = fax(2)
            End If


            '携帯
            Dim mobile() As String
            mobile = convertDBNull(ds_customer.Tables(0).Rows(0).Item("MOBILE")).Split("-")

            If mobile.Length = 1 Then
                txt_mobile_top.Text = mobile(0)
            End If
            If mobile.Length = 2 Then
                txt_mobile_top.Text = mobile(0)
                txt_mobile_middle.Text = mobile(1)
            End If
            If mobile.Length = 3 Then
                txt_mobile_top.Text = mobile(0)
                txt_mobile_middle.Text = mobile(1)
                txt_mobile_bottom.Text = mobile(2)
            End If


            'メール
            Dim mail() As String
            ' MAIL is split at "@". "a@b" puts "a" in the top box and "b" in the bottom box. A
            ' value with two "@" signs gives three parts and leaves both boxes unchanged.
            mail = convertDBNull(ds_customer.Tables(0).Rows(0).Item("MAIL")).Split("@")

            If mail.Length = 1 Then
                txt_mail_top.Text = mail(0)
            End If
            If mail.Length = 2 Then
                txt_mail_top.Text = mail(0)
                txt_mail_bottom.Text = mail(1)
            End If


            'コンボボックスに表示するため日付を、「年」「月」「日」に分割する。


            splitDate(convertDBNull(ds_customer.Tables(0).Rows(0).Item("BIRTHDAY")), _
                      cmb_year.Text, _
                      cmb_month.Text, _
                      cmb_day.Text)

            ' These combos are set through Text rather than by value, so they are matched against
            ' each item's displayed text.
            cmb_sex.Text = convertDBNull(ds_customer.Tables(0).Rows(0).Item("SEX"))                             '性別
            cmb_kind.Text = convertDBNull(ds_customer.Tables(0).Rows(0).Item("CORPORATION_KIND"))              '個人/法人種別

            txt_customer_memo.Text = convertDBNull(ds_customer.Tables(0).Rows(0).Item("MEMO"))                 'メモ
            cmb_cus_rank.Text = convertDBNull(ds_customer.Tables(0).Rows(0).Item("RANK"))                     'ランク
            cmb_attribute.Text = convertDBNull(ds_customer.Tables(0).Rows(0).Item("ATTRIBUTE"))               '属性
            cmb_attribute1.Text = convertDBNull(ds_customer.Tables(0).Rows(0).Item("ATTRIBUTE1"))             '属性1
            cmb_attribute2.Text = convertDBNull(ds_customer.Tables(0).Rows(0).Item("ATTRIBUTE2"))             '属性2
            ' The salesman combo is rebound to getPersonList_spAddCd, called with the stored
            ' SALESMAN_CD after convertDBNull_int, replacing the list bound at the top of Load.
            ' DisplayMember and ValueMember are set again for the new source.
            cmb_cus_salesman.DataSource = getPersonList_spAddCd(convertDBNull_int(ds_customer.Tables(0).Rows(0).Item("SALESMAN_CD"))).Tables(0)
            cmb_cus_salesman.DisplayMember = "NAME"
            cmb_cus_salesman.ValueMember = "PERSON_CD"

            ' This is assigned after the rebinding because giving the combo a new DataSource
            ' resets its selection.
            cmb_cus_salesman.Text = convertDBNull(ds_customer.Tables(0).Rows(0).Item("SALESMAN_NAME"))

            '勤務先
            ds_customer = selectJob(select_coustomer_cd, "0")

            ' ds_customer is reused for the result of selectJob(select_coustomer_cd, "0"). A
            ' Nothing result, or any row count other than exactly one, leaves all workplace boxes
            ' blank.
            If Not ds_customer Is Nothing Then

                If ds_customer.Tables(0).Rows.Count = 1 Then
                    cmb_job.Text = convertDBNull(ds_customer.Tables(0).Rows(0).Item("OCCUPATION"))                 '職業種別
                    txt_company_name.Text = convertDBNull(ds_customer.Tables(0).Rows(0).Item("COMPANY_NAME"))                     '会社名
                    txt_section.Text = convertDBNull(ds_customer.Tables(0).Rows(0).Item("SECTION"))                              '部署名
                    txt_post.Text = convertDBNull(ds_customer.Tables(0).Rows(0).Item("POST"))                                    '役職

                    '郵便番号1
                    zip_code = convertDBNull(ds_customer.Tables(0).Rows(0).Item("ZIP_CODE")).Split("-")
                    ' The workplace zip, phone, direct line, fax and mail follow the same
                    ' split-by-count rules as the customer fields and reuse the arrays declared
                    ' there.
                    If zip_code.Length = 1 Then
                        txt_job_zip_top.Text = zip_code(0)
                    ElseIf zip_code.Length = 2 Then
                        txt_job_zip_top.Text = zip_code(0)
                        txt_job_zip_bottom.Text = zip_code(1)
                    End If

                    txt_job_address1.Text = convertDBNull(ds_customer.Tables(0).Rows(0).Item("ADDRESS1"))                       '住所１
                    txt_job_address2.Text = convertDBNull(ds_customer.Tables(0).Rows(0).Item("ADDRESS2"))                       '住所２

                    '電話番号1
                    phone = convertDBNull(ds_customer.Tables(0).Rows(0).Item("PHONE")).Split("-")

                    If phone.Length = 1 Then
                        txt_job_phone_top.Text = phone(0)
                    End If

                    If phone.Length = 2 Then
                        txt_job_phone_top.Text = phone(0)
                        txt_job_phone_middle.Text = phone(1)
                    End If

                    If phone.Length = 3 Then
                        txt_job_phone_top.Text = phone(0)
                        txt_job_phone_middle.Text = phone(1)
                        txt_job_phone_bottom.Text = phone(2)
                    End If


                    '直通
                    Dim direct() As String
                    ' DIRECT_TEL gets its own array but the same one-to-three-part filling as the
                    ' phone above.
                    direct = convertDBNull(ds_customer.Tables(0).Rows(0).Item("DIRECT_TEL")).Split("-")

                    If direct.Length = 1 Then
                        txt_job_direct_top.Text = direct(0)
                    End If
                    If direct.Length = 2 Then
                        txt_job_direct_top.Text = direct(0)
                        txt_job_direct_middle.Text = direct(1)
                    End If
                    If direct.Length = 3 Then
                        txt_job_direct_top.Text = direct(0)
                        txt_job_direct_middle.Text = direct(1)
                        txt_job_direct_bottom.Text = direct(2)
                    End If


                    'FAX
                    fax = convertDBNull(ds_customer.Tables(0).Rows(0).Item("FAX")).Split("-")

                    If fax.Length = 1 Then
                        txt_job_fax_top.Text = fax(0)
                    End If
                    If fax.Length = 2 Then
                        txt_job_fax_top.Text = fax(0)
                        txt_job_fax_middle.Text = fax(1)
                    End If
                    If fax.Length = 3 Then
                        txt_job_fax_top.Text = fax(0)
                        txt_job_fax_middle.Text = fax(1)
                        txt_job_fax_bottom.Text = fax(2)
                    End If

                    'メール
                    mail = convertDBNull(ds_customer.Tables(0).Rows(0).Item("MAIL")).Split("@")

                    If mail.Length = 1 Then
                        txt_job_mail_top.Text = mail(0)
                    End If
                    If mail.Length = 2 Then
                        txt_job_mail_top.Text = mail(0)
                        txt_job_mail_bottom.Text = mail(1)
                    End If


                    txt_job_memo.Text = convertDBNull(ds_customer.Tables(0).Rows(0).Item("MEMO"))                     'メモ

                End If

            End If
            ' This runs last, so the view-only state applies to controls that are already filled.
            ' False disables the whole grp_customer group together with the register button.
            If window_enable = False Then

                '表示モードの時
                grp_customer.Enabled = False

                btn_regist.Enabled = False


            Else

                grp_customer.Enabled = True

                btn_regist.Enabled = True

            End If

        Catch ex As Exception
            ' Any failure during Load, including a missing customer row, ends the application
            ' through End.
            Dim logs As New clsLog
            logs.outErrLog(ex.Message + vbNewLine + ex.StackTrace)
            ErrMsgDialog_2(getErrMsg("90001", ex))
            End
        End Try
    End Sub

    '顧客住所の郵便番号から住所検索
    Private Sub btn_customer_zip_search_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_customer_zip_search.Click
        Try
            ' searchAddress receives both zip halves and txt_address1.Text. If its third parameter
            ' is ByRef, VB copies the value back into the Text property after the call, because a
            ' property passed ByRef is copied in and out.
            searchAddress(txt_zip_top.Text, txt_zip_bottom.Text, txt_address1.Text)
        Catch ex As Exception
            Dim logs As New clsLog
            logs.outErrLog(ex.Message + vbNewLine + ex.StackTrace)
            ErrMsgDialog_2(getErrMsg("90001", ex))
            End
        End Try

    End Sub

    '勤務先住所の郵便番号から住所検索
    Private Sub btn_job_zip_search_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_job_zip_search.Click
        Try
            ' This is the same lookup as the customer zip search, applied to the workplace zip
            ' halves and txt_job_address1.Text.
            searchAddress(txt_job_zip_top.Text, txt_job_zip_bottom.Text, txt_job_address1.Text)
        Catch ex As Exception
            Dim logs As New clsLog
            logs.outErrLog(ex.Message + vbNewLine + ex.StackTrace)
            ErrMsgDialog_2(getErrMsg("90001", ex))
            End
        End Try
    End Sub


End Class
