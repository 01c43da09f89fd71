''' <summary>
''' Edits an introducer's personal and workplace details, either taken from an existing customer
''' record or typed in, and hands the result back to the caller through the dialog result and the
''' form's own text boxes. On load, the form fills the occupation list and, when the caller set
''' select_introducer_cd, fills every field from the stored introducer or its linked customer; a
''' linked customer also locks the fields. The name and kana search buttons copy a chosen customer's
''' data into the fields through setIntroducerSearchData. The register button validates everything,
''' may run a duplicate-customer check with checkCustomer, then closes with OK. Both public codes
''' must be set before the form is shown, because Load reads them.
''' </summary>
Public Class frm_introducer

    ''' <summary>
    ''' Code of the introducer being edited, set by the caller before showing the form; when it
    ''' stays empty, Load takes the new-entry path and register skips the duplicate check.
    ''' </summary>
    Public select_introducer_cd As String = ""
    ''' <summary>
    ''' Customer code passed in by the caller; when set, Load puts it in the customer-code box and
    ''' overwrites whatever link the stored introducer had, and register then skips the duplicate
    ''' check.
    ''' </summary>
    Public select_ref_customer_cd As String = ""

    ''' <summary>
    ''' Setting DialogResult on a form shown with ShowDialog closes it, so the caller sees Cancel
    ''' and should ignore the field values.
    ''' </summary>
    Private Sub btn_cancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_cancel.Click
        DialogResult = Windows.Forms.DialogResult.Cancel
    End Sub

    ''' <summary>
    ''' Gathers every validation message into one string so the user sees all problems at once; only
    ''' when none are found does it go on to the duplicate check and close with OK.
    ''' </summary>
    Private Sub btn_regist_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_regist.Click

        Try

            ' Each failed check appends one line ending in vbCrLf, so an empty string afterwards
            ' means all checks passed.
            Dim ErrMsg As String = ""

            ' The helper checks return True when the input fails, which is why each True adds a
            ' message.
            If checkSuuji(txt_intr_customer_cd.Text) Then
                ErrMsg &= "顧客コードが正しくありません。" & vbCrLf
            End If

            ' Name, kana, the introducer's postal code, first address line and first phone number
            ' are required; the second phone, fax and all workplace fields are only
            ' format-checked.
            If txt_intr_name.Text = "" Then
                ErrMsg &= "氏名を入力してください。" & vbCrLf
            End If

            ' The kana format is only checked when something was entered, so an empty box yields
            ' the required message alone and not both messages.
            If txt_intr_name_kana.Text = "" Then
                ErrMsg &= "カナを入力してください。" & vbCrLf
            Else
                If checkZenkakuKana(txt_intr_name_kana.Text) Then
                    ErrMsg &= "カナが正しくありません。" & vbCrLf
                End If
            End If

            ' Or (not OrElse) evaluates both sides, which is harmless here because both are plain
            ' Text reads; either half being empty counts as missing.
            If txt_intr_zip_top.Text = "" Or _
                txt_intr_zip_bottom.Text = "" Then
                ErrMsg &= "郵便番号を入力してください。" & vbCrLf
            Else
                ' Each half is checked on its own, so two bad halves add the same message twice.
                If checkSuuji(txt_intr_zip_top.Text) Then
                    ErrMsg &= "紹介者 郵便番号が正しくありません。" & vbCrLf
                End If

                If checkSuuji(txt_intr_zip_bottom.Text) Then
                    ErrMsg &= "紹介者 郵便番号が正しくありません。" & vbCrLf
                End If
            End If

            If txt_intr_address1.Text = "" Then
                ErrMsg &= "紹介者住所を入力してください。" & vbCrLf
            End If

            ' All three parts of the first phone are required before the combined check runs.
            If txt_intr_phone_top.Text = "" Or _
                txt_intr_phone_middle.Text = "" Or _
                txt_intr_phone_bottom.Text = "" Then
                ErrMsg &= "電話番号1を入力してください。" & vbCrLf
            Else
                ' The three-part check runs first, and the per-part digit checks only run when it
                ' passes, so one problem reports once and not several times.
                If checkPhoneNumder(txt_intr_phone_top.Text, txt_intr_phone_middle.Text, txt_intr_phone_bottom.Text) Then
                    ErrMsg &= "紹介者 電話番号1が正しくありません。" & vbCrLf
                Else
                    If checkSuuji(txt_intr_phone_top.Text) Then
                        ErrMsg &= "紹介者 電話番号1が正しくありません。" & vbCrLf
                    End If

                    If checkSuuji(txt_intr_phone_middle.Text) Then
                        ErrMsg &= "紹介者 電話番号1が正しくありません。" & vbCrLf
                    End If

                    If checkSuuji(txt_intr_phone_bottom.Text) Then
                        ErrMsg &= "紹介者 電話番号1が正しくありません。" & vbCrLf
                    End If
                End If
            End If

            ' The second phone has no required check, so the combined check decides whether empty
            ' parts are acceptable here.
            If checkPhoneNumder(txt_intr_mobile_top.Text, txt_intr_mobile_middle.Text, txt_intr_mobile_bottom.Text) Then
                ErrMsg &= "紹介者 電話番号2が正しくありません。" & vbCrLf
            Else
                If checkSuuji(txt_intr_mobile_top.Text) Then
                    ErrMsg &= "紹介者 電話番号2が正しくありません。" & vbCrLf
                End If

                If checkSuuji(txt_intr_mobile_middle.Text) Then
                    ErrMsg &= "紹介者 電話番号2が正しくありません。" & vbCrLf
                End If

                If checkSuuji(txt_intr_mobile_bottom.Text) Then
                    ErrMsg &= "紹介者 電話番号2が正しくありません。" & vbCrLf
                End If
            End If

            ' The introducer fax follows the same pattern as the second phone: combined check
            ' first, then per-part digit checks.
            If checkPhoneNumder(txt_intr_fax_top.Text, txt_intr_fax_middle.Text, txt_intr_fax_bottom.Text) Then
                ErrMsg &= "紹介者 FAXが正しくありません。" & vbCrLf
            Else
                If checkSuuji(txt_intr_fax_top.Text) Then
                    ErrMsg &= "紹介者 FAXが正しくありません。" & vbCrLf
                End If

                If checkSuuji(txt_intr_fax_middle.Text) Then
                    ErrMsg &= "紹介者 FAXが正しくありません。" & vbCrLf
                End If

                If checkSuuji(txt_intr_fax_bottom.Text) Then
                    ErrMsg &= "紹介者 FAXが正しくありません。" & vbCrLf
                End If
            End If

            ' Workplace postal code halves get only the digit check, with no required test and no
            ' combined check.
            If checkSuuji(txt_job_zip_top.Text) Then
                ErrMsg &= "勤務先 郵便番号が正しくありません。" & vbCrLf
            End If
            If checkSuuji(txt_job_zip_bottom.Text) Then
                ErrMsg &= "勤務先 郵便番号が正しくありません。" & vbCrLf
            End If


            ' Workplace phone, direct line and fax each use the same combined-then-per-part
            ' pattern as the introducer's numbers.
            If checkPhoneNumder(txt_job_phone_top.Text, txt_job_phone_middle.Text, txt_job_phone_bottom.Text) Then
                ErrMsg &= "勤務先 電話番号が正しくありません。" & vbCrLf
            Else
                If checkSuuji(txt_job_phone_top.Text) Then
                    ErrMsg &= "勤務先 電話番号が正しくありません。" & vbCrLf
                End If
                If checkSuuji(txt_job_phone_middle.Text) Then
                    ErrMsg &= "勤務先 電話番号が正しくありません。" & vbCrLf
                End If
                If checkSuuji(txt_job_phone_bottom.Text) Then
                    ErrMsg &= "勤務先 電話番号が正しくありません。" & vbCrLf
                End If
            End If

            If checkPhoneNumder(txt_job_direct_top.Text, txt_job_direct_middle.Text, txt_job_direct_bottom.Text) Then
                ErrMsg &= "勤務先 直通が正しくありません。" & vbCrLf
            Else
                If checkSuuji(txt_job_direct_top.Text) Then
                    ErrMsg &= "勤務先 直通が正しくありません。" & vbCrLf
                End If
                If checkSuuji(txt_job_direct_middle.Text) Then
                    ErrMsg &= "勤務先 直通が正しくありません。" & vbCrLf
                End If
                If checkSuuji(txt_job_direct_bottom.Text) Then
                    ErrMsg &= "勤務先 直通が正しくありません。" & vbCrLf
                End If
            End If

            If checkPhoneNumder(txt_job_fax_top.Text, txt_job_fax_middle.Text, txt_job_fax_bottom.Text) Then
                ErrMsg &= "勤務先 FAXが正しくありません。" & vbCrLf
            Else
                If checkSuuji(txt_job_fax_top.Text) Then
                    ErrMsg &= "勤務先 FAXが正しくありません。" & vbCrLf
                End If
                If checkSuuji(txt_job_fax_middle.Text) Then
                    ErrMsg &= "勤務先 FAXが正しくありません。" & vbCrLf
                End If
                If checkSuuji(txt_job_fax_bottom.Text) Then
                    ErrMsg &= "勤務先 FAXが正しくありません。" & vbCrLf
                End If
            End If

            ' The mail address is held in two boxes, the part before and after the @, and each
            ' part is checked on its own with the same helper.
            If checkMail(txt_job_mail_top.Text) Then
                ErrMsg &= "勤務先 メールアドレスが正しくありません。" & vbCrLf
            End If
            If checkMail(txt_job_mail_bottom.Text) Then
                ErrMsg &= "勤務先 メールアドレスが正しくありません。" & vbCrLf
            End If

            ' Any message stops registration; the form stays open with the user's input intact so
            ' it can be corrected.
            If ErrMsg <> "" Then
                ErrMsgDialog(ErrMsg)
            Else

                ' The duplicate check only runs when editing an existing introducer that has no
                ' customer code passed in by the caller; in every other case the form closes with
                ' OK straight away.
                If select_introducer_cd <> "" And _
                    select_ref_customer_cd = "" Then

                    ' The phone is rebuilt in the stored hyphenated form before matching, e.g.
                    ' "03", "1234", "5678" becomes "03-1234-5678", so a customer only matches when
                    ' name and all three parts agree exactly.
                    Dim recordset As DataSet = checkCustomer(txt_intr_name.Text, _
                                                             txt_intr_phone_top.Text & "-" & txt_intr_phone_middle.Text & "-" & txt_intr_phone_bottom.Text)

                    ' Only the first matching row is shown, and because checkCustomer orders by
                    ' CUSTOMER_CD it is the match with the lowest code.
                    If recordset.Tables(0).Rows.Count > 0 Then

                        ' Builds a yes/no prompt listing the matching customer's name, phone and
                        ' combined address and asking whether it is the same person.
                        ErrMsg = "この紹介者は、すでに顧客として登録されています。" & vbCrLf & vbCrLf

                        ErrMsg &= "氏名：" & recordset.Tables(0).Rows(0).Item("NAME") & vbCrLf
                        ErrMsg &= "電話番号1：" & recordset.Tables(0).Rows(0).Item("PHONE") & vbCrLf
                        ErrMsg &= "住所：" & recordset.Tables(0).Rows(0).Item("ADDRESS") & vbCrLf & vbCrLf

                        ErrMsg &= "同一人物の場合は、[はい]をクリックしてください。" & vbCrLf
                        ErrMsg &= "※[はい]をクリックすると、紹介者情報は、顧客情報に登録した情報で上書きされます。" & vbCrLf
                        ErrMsg &= "同一人物でない場合は、[いいえ]をクリックし、紹介者情報、あるいは顧客情報を修正してください。" & vbCrLf

                        ' On No, DialogResult is left unset, so the form stays open for the user
                        ' to change either record.
                        If (MsgBox(ErrMsg, _
                                    MsgBoxStyle.Exclamation + MsgBoxStyle.YesNo, _
                                    "紹介者登録確認") = MsgBoxResult.Yes) Then

                            ' On Yes the introducer is linked to the matched customer by storing
                            ' its code in the customer-code box, which the caller reads after OK.
                            txt_intr_customer_cd.Text = recordset.Tables(0).Rows(0).Item("CUSTOMER_CD")
                            DialogResult = Windows.Forms.DialogResult.OK
                        End If
                    Else
                        ' No match clears any customer code so the introducer is saved as a
                        ' stand-alone record.
                        txt_intr_customer_cd.Text = ""
                        DialogResult = Windows.Forms.DialogResult.OK
                    End If
                Else
                    DialogResult = Windows.Forms.DialogResult.OK
                End If
            End If

        Catch ex As Exception
            ' Every handler in this form uses this pattern: log message and stack trace, show a
            ' generic error built from code "90001", then End, which terminates the whole
            ' application and not just this form.
            Dim errLog As New clsLog
            errLog.outErrLog(ex.Message & vbCrLf & ex.StackTrace)
            ErrMsgDialog_2(getErrMsg("90001", ex))
            End
        End Try

    End Sub

    ''' <summary>
    ''' Looks up an address from the introducer's two postal-code parts; the values are passed as
    ''' plain strings.
    ''' </summary>
    Private Sub btn_intr_zip_search_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_intr_zip_search.Click
        Try
            searchAddress(txt_intr_zip_top.Text, txt_intr_zip_bottom.Text, txt_intr_address1.Text)
        Catch ex As Exception
            Dim errLog As New clsLog
            errLog.outErrLog(ex.Message & vbCrLf & ex.StackTrace)
            ErrMsgDialog_2(getErrMsg("90001", ex))
            End
        End Try
    End Sub

    ''' <summary>
    ''' Same lookup for the workplace postal code and first address line.
    ''' </summary>
    Private Sub btn_job_zip_search_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_job_zip_search.Click

        Try
            searchAddress(txt_job_zip_top.Text, txt_job_zip_bottom.Text, txt_job_address1.Text)
        Catch ex As Exception
            Dim errLog As New clsLog
            errLog.outErrLog(ex.Message & vbCrLf & ex.StackTrace)
            ErrMsgDialog_2(getErrMsg("90001", ex))
            End
        End Try

    End Sub

    ''' <summary>
    ''' Fills the form before it is shown. With no introducer code it only disables the entry
    ''' fields; otherwise it loads one introducer row, decides whether the fields are locked, and
    ''' may swap in the linked customer's data.
    ''' </summary>
    Private Sub frm_introducer_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Try
            Dim clsName As New clsCommonName

            ' The occupation combo is bound to the first table of the occupations lookup, showing
            ' its NAME column; a stored occupation is later selected by setting Text.
            cmb_job.DataSource = clsName.getOccupation.Tables(0)
            cmb_job.DisplayMember = "NAME"

            ' An empty code means a new introducer: setEnabled(False, False) disables the entry
            ' fields but leaves controls whose names contain "_select_" usable, so the user must
            ' fill the form by customer search.
            If select_introducer_cd <> "" Then
                Dim recordset As DataSet = selectIntroducer_Introducer_cd(select_introducer_cd)
                ' Fields are only filled when exactly one introducer row is found; zero or several
                ' rows leave the form blank but still enabled.
                If recordset.Tables(0).Rows.Count = 1 Then
                    ' A stored customer link converted to 0 means "no link"; any other value is
                    ' shown and locks every field, search controls included, and the register
                    ' button.
                    If convertDBNull(recordset.Tables(0).Rows(0).Item("INTRODUCER_CUSTOMER_CD")) = 0 Then
                        txt_intr_customer_cd.Text = ""
                    Else
                        txt_intr_customer_cd.Text = convertDBNull(recordset.Tables(0).Rows(0).Item("INTRODUCER_CUSTOMER_CD"))
                        setEnabled(False, True)
                        btn_regist.Enabled = False
                    End If

                    ' A customer code from the caller takes priority over the stored link; fields
                    ' stay locked, but register is enabled again so the new link can be saved.
                    If select_ref_customer_cd <> "" Then
                        txt_intr_customer_cd.Text = select_ref_customer_cd
                        setEnabled(False, True)
                        btn_regist.Enabled = True
                    End If

                    ' When a customer code is present, the customer's record replaces the
                    ' introducer row as the data source, so the fields show current customer data;
                    ' the code relies on both results using the same column names.
                    Dim recordset_ As DataSet = Nothing
                    If txt_intr_customer_cd.Text <> "" Then
                        recordset_ = selectIntroducerByRefCustomerCd(txt_intr_customer_cd.Text)

                        ' If the customer lookup returns no rows, the introducer's own row is
                        ' kept.
                        If recordset_.Tables(0).Rows.Count > 0 Then
                            ' Copy takes a separate DataSet so the later reads do not depend on
                            ' recordset_.
                            recordset = recordset_.Copy
                        End If
                    End If

                    txt_intr_name.Text = convertDBNull(recordset.Tables(0).Rows(0).Item("NAME"))
                    txt_intr_name_kana.Text = convertDBNull(recordset.Tables(0).Rows(0).Item("NAME_KANA"))

                    ' Stored values are split on "-" back into the split text boxes; "123-4567"
                    ' gives "123" and "4567", a value with no hyphen fills only the first box, and
                    ' an empty value gives one empty part.
                    Dim _zip As String = convertDBNull(recordset.Tables(0).Rows(0).Item("ZIP_CODE"))
                    Dim zip() As String = _zip.Split("-")

                    ' More parts than the form has boxes match no branch, so the boxes stay empty;
                    ' e.g. "1-2-3" for a postal code fills nothing.
                    If zip.Length = 1 Then
                        txt_intr_zip_top.Text = zip(0)
                    ElseIf zip.Length = 2 Then
                        txt_intr_zip_top.Text = zip(0)
                        txt_intr_zip_bottom.Text = zip(1)
                    End If

                    txt_intr_address1.Text = convertDBNull(recordset.Tables(0).Rows(0).Item("ADDRESS1"))
                    txt_intr_address2.Text = convertDBNull(recordset.Tables(0).Rows(0).Item("ADDRESS2"))

                    ' Phone-like values allow up to three parts: "03-1234-5678" fills top, middle
                    ' and bottom, and four or more parts fill nothing.
                    Dim _phone As String = convertDBNull(recordset.Tables(0).Rows(0).Item("PHONE"))
                    Dim _phones() As String = _phone.Split("-")
                    If _phones.Length = 1 Then
                        txt_intr_phone_top.Text = _phones(0)
                    ElseIf _phones.Length = 2 Then
                        txt_intr_phone_top.Text = _phones(0)
                        txt_intr_phone_middle.Text = _phones(1)
                    ElseIf _phones.Length = 3 Then
                        txt_intr_phone_top.Text = _phones(0)
                        txt_intr_phone_middle.Text = _phones(1)
                        txt_intr_phone_bottom.Text = _phones(2)
                    End If

                    Dim _mobile As String = convertDBNull(recordset.Tables(0).Rows(0).Item("MOBILE"))
                    Dim _mobiles() As String = _mobile.Split("-")
                    If _mobiles.Length = 1 Then
                        txt_intr_mobile_top.Text = _mobiles(0)
                    ElseIf _mobiles.Length = 2 Then
                        txt_intr_mobile_top.Text = _mobiles(0)
                        txt_intr_mobile_middle.Text = _mobiles(1)
                    ElseIf _mobiles.Length = 3 Then
                        txt_intr_mobile_top.Text = _mobiles(0)
                        txt_intr_mobile_middle.Text = _mobiles(1)
                        txt_intr_mobile_bottom.Text = _mobiles(2)
                    End If

                    Dim _fax As String = convertDBNull(recordset.Tables(0).Rows(0).Item("FAX"))
                    Dim fax() As String = _fax.Split("-")
                    If fax.Length = 1 Then
                        txt_intr_fax_top.Text = fax(0)
                    ElseIf fax.Length = 2 Then
                        txt_intr_fax_top.Text = fax(0)
                        txt_intr_fax_middle.Text = fax(1)
                    ElseIf fax.Length = 3 Then
                        txt_intr_fax_top.Text = fax(0)
                        txt_intr_fax_middle.Text = fax(1)
                        txt_intr_fax_bottom.Text = fax(2)
                    End If

                    ' Memo and the workplace text fields are copied whole; no splitting is needed.
                    txt_intr_memo.Text = convertDBNull(recordset.Tables(0).Rows(0).Item("MEMO"))

                    ' Setting Text on the combo selects a matching occupation name; a name not in
                    ' the list may not show as a selection.
                    cmb_job.Text = convertDBNull(recordset.Tables(0).Rows(0).Item("JOB_OCCUPATION"))
                    txt_company_name.Text = convertDBNull(recordset.Tables(0).Rows(0).Item("JOB_COMPANY_NAME"))
                    txt_section.Text = convertDBNull(recordset.Tables(0).Rows(0).Item("JOB_SECTION"))
                    txt_post.Text = convertDBNull(recordset.Tables(0).Rows(0).Item("JOB_POST"))

                    ' Workplace postal code uses the same two-part split as the introducer's.
                    Dim _job_zip As String = convertDBNull(recordset.Tables(0).Rows(0).Item("JOB_ZIP_CODE"))
                    Dim job_zip() As String = _job_zip.Split("-")

                    If job_zip.Length = 1 Then
                        txt_job_zip_top.Text = job_zip(0)
                    ElseIf job_zip.Length = 2 Then
                        txt_job_zip_top.Text = job_zip(0)
                        txt_job_zip_bottom.Text = job_zip(1)
                    End If

                    txt_job_address1.Text = convertDBNull(recordset.Tables(0).Rows(0).Item("JOB_ADDRESS1"))
                    txt_job_address2.Text = convertDBNull(recordset.Tables(0).Rows(0).Item("JOB_ADDRESS2"))

                    ' Workplace phone, direct line and fax use the same up-to-three-part split.
                    Dim _job_phone As String = convertDBNull(recordset.Tables(0).Rows(0).Item("JOB_PHONE"))
                    Dim _job_phones() As String = _job_phone.Split("-")
                    If _job_phones.Length = 1 Then
                        txt_job_phone_top.Text = _job_phones(0)
                    ElseIf _job_phones.Length = 2 Then
                        txt_job_phone_top.Text = _job_phones(0)
                        txt_job_phone_middle.Text = _job_phones(1)
                    ElseIf _job_phones.Length = 3 Then
                        txt_job_phone_top.Text = _job_phones(0)
                        txt_job_phone_middle.Text = _job_phones(1)
                        txt_job_phone_bottom.Text = _job_phones(2)
                    End If


                    Dim _job_direct As String = convertDBNull(recordset.Tables(0).Rows(0).Item("JOB_DIRECT_TEL"))
                    Dim _job_directs() As String = _job_direct.Split("-")
                    If _job_directs.Length = 1 Then
                        txt_job_direct_top.Text = _job_directs(0)
                    ElseIf _job_directs.Length = 2 Then
                        txt_job_direct_top.Text = _job_directs(0)
                        txt_job_direct_middle.Text = _job_directs(1)
                    ElseIf _job_directs.Length = 3 Then
                        txt_job_direct_top.Text = _job_directs(0)
                        txt_job_direct_middle.Text = _job_directs(1)
                        txt_job_direct_bottom.Text = _job_directs(2)
                    End If

                    Dim _job_fax As String = convertDBNull(recordset.Tables(0).Rows(0).Item("JOB_FAX"))
                    Dim _job_faxs() As String = _job_fax.Split("-")
                    If _job_faxs.Length = 1 Then
                        txt_job_fax_top.Text = _job_faxs(0)
                    ElseIf _job_faxs.Length = 2 Then
                        txt_job_fax_top.Text = _job_faxs(0)
                        txt_job_fax_middle.Text = _job_faxs(1)
                    ElseIf _job_faxs.Length = 3 Then
                        txt_job_fax_top.Text = _job_faxs(0)
                        txt_job_fax_middle.Text = _job_faxs(1)
                        txt_job_fax_bottom.Text = _job_faxs(2)
                    End If

                    ' Mail is split on "@"; "a@b" fills both boxes, a value without "@" fills only
                    ' the first, and more than one "@" fills neither.
                    Dim _job_mail As String = convertDBNull(recordset.Tables(0).Rows(0).Item("JOB_MAIL"))
                    Dim _job_mails() As String = _job_mail.Split("@")
                    If _job_mails.Length = 1 Then
                        txt_job_mail_top.Text = _job_mails(0)
                    ElseIf _job_mails.Length = 2 Then
                        txt_job_mail_top.Text = _job_mails(0)
                        txt_job_mail_bottom.Text = _job_mails(1)
                    End If
                    txt_job_memo.Text = convertDBNull(recordset.Tables(0).Rows(0).Item("JOB_MEMO"))

                End If
            Else
                ' No introducer code: only the customer-search controls remain enabled.
                setEnabled(False, False)
            End If

        Catch ex As Exception
            Dim errLog As New clsLog
            errLog.outErrLog(ex.Message & vbCrLf & ex.StackTrace)
            ErrMsgDialog_2(getErrMsg("90001", ex))
            End
        End Try
    End Sub

    ''' <summary>
    ''' IsEnabled is applied to text boxes and buttons in the introducer group; when IsAll is False,
    ''' controls whose name contains "_select_" are skipped so the customer search stays usable. The
    ''' workplace group is always fully switched, combos included, regardless of IsAll.
    ''' </summary>
    Private Sub setEnabled(ByVal IsEnabled As Boolean, ByVal IsAll As Boolean)

        ' The controls are read as Object and their members are resolved at run time, so Enabled
        ' and name are looked up late.
        For Each ctl In GroupBox1.Controls
            If IsAll Then
                If TypeOf ctl Is TextBox Or _
                    TypeOf ctl Is Button Then
                    ctl.Enabled = IsEnabled
                End If
            Else
                ' IndexOf returns -1 when the name does not contain the text, so only non-search
                ' controls are changed.
                If ctl.name.ToString.IndexOf("_select_") = -1 Then
                    If TypeOf ctl Is TextBox Or _
                        TypeOf ctl Is Button Then
                        ctl.Enabled = IsEnabled
                    End If
                End If
            End If
        Next

        ' Workplace combos are included here but not in the introducer group, whose combos (if
        ' any) are never touched.
        For Each job_ctl In group_job.Controls
            If TypeOf job_ctl Is TextBox Or _
                TypeOf job_ctl Is Button Or _
                TypeOf job_ctl Is ComboBox Then
                job_ctl.Enabled = IsEnabled
            End If
        Next
    End Sub

    ''' <summary>
    ''' Searches customers by name: no match shows a message, exactly one match loads directly,
    ''' several matches open the picker pre-filled with the search text and load the chosen code
    ''' when the picker returns OK.
    ''' </summary>
    Private Sub btn_intr_search_serch_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_select_name.Click

        Try

            Dim select_recordset As DataSet
            ' Using disposes the picker on every exit, including the early Exit Sub when the
            ' search box is empty.
            Using frm_customer As New frm_selectCustomer

            ' Sets the picker's background colour as RGB 200, 240, 255 before it is shown.
            frm_customer.BackColor = Color.FromArgb(200, 240, 255)

            If txt_select_name.Text = "" Then
                ErrMsgDialog("紹介者氏名を入力して紹介者氏名検索ボタンを押してください。")
                Exit Sub
            End If

            ' The same search text is sent here and to the picker, so the picker presumably shows
            ' the same set of customers.
            select_recordset = selectCustomer_from_name(txt_select_name.Text)

            If select_recordset.Tables(0).Rows.Count = 0 Then
                ErrMsgDialog("紹介者が見つかりませんでした。")
            ElseIf select_recordset.Tables(0).Rows.Count = 1 Then
                setIntroducerSearchData(select_recordset.Tables(0).Rows(0).Item("CUSTOMER_CD"))
            ElseIf select_recordset.Tables(0).Rows.Count > 1 Then

                ' The picker gets the search text through its public field before ShowDialog,
                ' which it needs in order to run its own search.
                frm_customer.customer_search_name = txt_select_name.Text

                ' Cancel in the picker leaves this form's fields unchanged.
                If frm_customer.ShowDialog = Windows.Forms.DialogResult.OK Then
                    setIntroducerSearchData(frm_customer.select_customer_cd)
                End If
            End If
            End Using

        Catch ex As Exception
            Dim errLog As New clsLog
            errLog.outErrLog(ex.Message & vbCrLf & ex.StackTrace)
            ErrMsgDialog_2(getErrMsg("90001", ex))
            End
        End Try
    End Sub

    ''' <summary>
    ''' Same flow as the name search but matching on kana, with the picker given the kana text
    ''' instead.
    ''' </summary>
    Private Sub btn_intr_search_kana_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_select_kana.Click

        Try

            Dim select_recordset As DataSet
            Using frm_customer As New frm_selectCustomer

            frm_customer.BackColor = Color.FromArgb(200, 240, 255)

            If txt_select_kana.Text = "" Then
                ErrMsgDialog("紹介者氏名を入力して顧客検索ボタンを押してください。")
                Exit Sub
            End If

            ' Kana search uses its own query, so the names of the matching customers can differ
            ' from a name search.
            select_recordset = selectCustomer_from_kana(txt_select_kana.Text)

            If select_recordset.Tables(0).Rows.Count = 0 Then
                ErrMsgDialog("顧客が見つかりませんでした。")
            ElseIf select_recordset.Tables(0).Rows.Count = 1 Then
                setIntroducerSearchData(select_recordset.Tables(0).Rows(0).Item("CUSTOMER_CD"))
            ElseIf select_recordset.Tables(0).Rows.Count > 1 Then

                frm_customer.customer_search_kana = txt_select_kana.Text

                If frm_customer.ShowDialog = Windows.Forms.DialogResult.OK Then
                    setIntroducerSearchData(frm_customer.select_customer_cd)
                End If
            End If
            End Using

        Catch ex As Exception
            Dim errLog As New clsLog
            errLog.outErrLog(ex.Message & vbCrLf & ex.StackTrace)
            ErrMsgDialog_2(getErrMsg("90001", ex))
            End
        End Try
    End Sub

    ''' <summary>
    ''' Copies one customer's record into the introducer and workplace fields and records its code
    ''' as the link, so register later saves the introducer tied to that customer.
    ''' </summary>
    Private Sub setIntroducerSearchData(ByVal customer_cd As String)

        Try

            ' The code reads only the first row of the first table, so it expects the lookup to
            ' return the customer for this code.
            Dim recordset As DataSet = selectCustomer_from_cd(customer_cd)

            If recordset.Tables.Count > 0 Then
                ' The code shown is the one passed in, not re-read from the returned row.
                txt_intr_customer_cd.Text = customer_cd
                txt_intr_name.Text = convertDBNull(recordset.Tables(0).Rows(0).Item("NAME"))
                txt_intr_name_kana.Text = convertDBNull(recordset.Tables(0).Rows(0).Item("NAME_KANA"))

                ' Later boxes are cleared first because a stored value with fewer parts only fills
                ' the leading boxes; without this, the previous customer's trailing parts would
                ' stay, e.g. "1234-5678" then "123" would leave "5678" behind.
                txt_intr_zip_bottom.Text = ""
                txt_intr_phone_middle.Text = ""
                txt_intr_phone_bottom.Text = ""
                txt_intr_mobile_middle.Text = ""
                txt_intr_mobile_bottom.Text = ""
                txt_intr_fax_middle.Text = ""
                txt_intr_fax_bottom.Text = ""
                txt_job_zip_bottom.Text = ""
                txt_job_phone_middle.Text = ""
                txt_job_phone_bottom.Text = ""
                txt_job_direct_middle.Text = ""
                txt_job_direct_bottom.Text = ""
                txt_job_fax_middle.Text = ""
                txt_job_fax_bottom.Text = ""
                txt_job_mail_bottom.Text = ""

                ' Split rules are as in Load: parts fill boxes left to right, and a value with too
                ' many parts leaves the boxes as cleared above.
                Dim _zip As String = convertDBNull(recordset.Tables(0).Rows(0).Item("ZIP_CODE"))
                Dim zip() As String = _zip.Split("-")

                If zip.Length = 1 Then
                    txt_intr_zip_top.Text = zip(0)
                ElseIf zip.Length = 2 Then
                    txt_intr_zip_top.Text = zip(0)
                    txt_intr_zip_bottom.Text = zip(1)
                End If

                txt_intr_address1.Text = convertDBNull(recordset.Tables(0).Rows(0).Item("ADDRESS1"))
                txt_intr_address2.Text = convertDBNull(recordset.Tables(0).Rows(0).Item("ADDRESS2"))

                Dim _phone As String = convertDBNull(recordset.Tables(0).Rows(0).Item("PHONE"))
                Dim phone() As String = _phone.Split("-")
                If phone.Length = 1 Then
                    txt_intr_phone_top.Text = phone(0)
                ElseIf phone.Length = 2 Then
                    txt_intr_phone_top.Text = phone(0)
                    txt_intr_phone_middle.Text = phone(1)
                ElseIf phone.Length = 3 Then
                    txt_intr_phone_top.Text = phone(0)
                    txt_intr_phone_middle.Text = phone(1)
                    txt_intr_phone_bottom.Text = phone(2)
                End If

                Dim _fax As String = convertDBNull(recordset.Tables(0).Rows(0).Item("FAX"))
                Dim fax() As String = _fax.Split("-")
                If fax.Length = 1 Then
                    txt_intr_fax_top.Text = fax(0)
                ElseIf fax.Length = 2 Then
                    txt_intr_fax_top.Text = fax(0)
                    txt_intr_fax_middle.Text = fax(1)
                ElseIf fax.Length = 3 Then
                    txt_intr_fax_top.Text = fax(0)
                    txt_intr_fax_middle.Text = fax(1)
                    txt_intr_fax_bottom.Text = fax(2)
                End If

                Dim _mobile As String = convertDBNull(recordset.Tables(0).Rows(0).Item("MOBILE"))
                Dim mobile() As String = _mobile.Split("-")
                If mobile.Length = 1 Then
                    txt_intr_mobile_top.Text = mobile(0)
                ElseIf mobile.Length = 2 Then
                    txt_intr_mobile_top.Text = mobile(0)
                    txt_intr_mobile_middle.Text = mobile(1)
                ElseIf mobile.Length = 3 Then
                    txt_intr_mobile_top.Text = mobile(0)
                    txt_intr_mobile_middle.Text = mobile(1)
                    txt_intr_mobile_bottom.Text = mobile(2)
                End If

                ' Memo and workplace text fields are copied directly and replace what was there.
                txt_intr_memo.Text = convertDBNull(recordset.Tables(0).Rows(0).Item("MEMO"))

                cmb_job.Text = convertDBNull(recordset.Tables(0).Rows(0).Item("JOB_OCCUPATION"))
                txt_company_name.Text = convertDBNull(recordset.Tables(0).Rows(0).Item("JOB_COMPANY_NAME"))
                txt_section.Text = convertDBNull(recordset.Tables(0).Rows(0).Item("JOB_SECTION"))
                txt_post.Text = convertDBNull(recordset.Tables(0).Rows(0).Item("JOB_POST"))

                Dim _job_zip As String = convertDBNull(recordset.Tables(0).Rows(0).Item("JOB_ZIP_CODE"))
                Dim job_zip() As String = _job_zip.Split("-")

                If job_zip.Length = 1 Then
                    txt_job_zip_top.Text = job_zip(0)
                ElseIf job_zip.Length = 2 Then
                    txt_job_zip_top.Text = job_zip(0)
                    txt_job_zip_bottom.Text = job_zip(1)
                End If

                txt_job_address1.Text = convertDBNull(recordset.Tables(0).Rows(0).Item("JOB_ADDRESS1"))
                txt_job_address2.Text = convertDBNull(recordset.Tables(0).Rows(0).Item("JOB_ADDRESS2"))


                Dim _job_phone As String = convertDBNull(recordset.Tables(0).Rows(0).Item("JOB_PHONE"))
                Dim _job_phones() As String = _job_phone.Split("-")
                If _job_phones.Length = 1 Then
                    txt_job_phone_top.Text = _job_phones(0)
                ElseIf _job_phones.Length = 2 Then
                    txt_job_phone_top.Text = _job_phones(0)
                    txt_job_phone_middle.Text = _job_phones(1)
                ElseIf _job_phones.Length = 3 Then
                    txt_job_phone_top.Text = _job_phones(0)
                    txt_job_phone_middle.Text = _job_phones(1)
                    txt_job_phone_bottom.Text = _job_phones(2)
                End If


                Dim _job_direct As String = convertDBNull(recordset.Tables(0).Rows(0).Item("JOB_DIRECT_TEL"))
                Dim _job_directs() As String = _job_direct.Split("-")
                If _job_directs.Length = 1 Then
                    txt_job_direct_top.Text = _job_directs(0)
                ElseIf _job_directs.Length = 2 Then
                    txt_job_direct_top.Text = _job_directs(0)
                    txt_job_direct_middle.Text = _job_directs(1)
                ElseIf _job_directs.Length = 3 Then
                    txt_job_direct_top.Text = _job_directs(0)
                    txt_job_direct_middle.Text = _job_directs(1)
                    txt_job_direct_bottom.Text = _job_directs(2)
                End If

                Dim _job_fax As String = convertDBNull(recordset.Tables(0).Rows(0).Item("JOB_FAX"))
                Dim _job_faxs() As String = _job_fax.Split("-")
                If _job_faxs.Length = 1 Then
                    txt_job_fax_top.Text = _job_faxs(0)
                ElseIf _job_faxs.Length = 2 Then
                    txt_job_fax_top.Text = _job_faxs(0)
                    txt_job_fax_middle.Text = _job_faxs(1)
                ElseIf _job_faxs.Length = 3 Then
                    txt_job_fax_top.Text = _job_faxs(0)
                    txt_job_fax_middle.Text = _job_faxs(1)
                    txt_job_fax_bottom.Text = _job_faxs(2)
                End If
                Dim _job_mail As String = convertDBNull(recordset.Tables(0).Rows(0).Item("JOB_MAIL"))
                ' Mail is split on "@" as in Load; a value with more than one "@" leaves the
                ' second box empty.
                Dim _job_mails() As String = _job_mail.Split("@")
                If _job_mails.Length = 1 Then
                    txt_job_mail_top.Text = _job_mails(0)
                ElseIf _job_mails.Length = 2 Then
                    txt_job_mail_top.Text = _job_mails(0)
                    txt_job_mail_bottom.Text = _job_mails(1)
                End If
                txt_job_memo.Text = convertDBNull(recordset.Tables(0).Rows(0).Item("JOB_MEMO"))
            End If


        Catch ex As Exception
            ' An error here ends the whole application, the same as in the button handlers.
            Dim errLog As New clsLog
            errLog.outErrLog(ex.Message & vbCrLf & ex.StackTrace)
            ErrMsgDialog_2(getErrMsg("90001", ex))
            End
        End Try
    End Sub

    ''' <summary>
    ''' Finds customers whose name and phone equal the given values exactly, returning code, name,
    ''' phone and an ADDRESS built from the two address columns, ordered by code so the first row is
    ''' the lowest code.
    ''' </summary>
    Private Function checkCustomer(ByVal customer_name As String, _
                                   ByVal customer_phone As String) As DataSet

        Dim sqlEx As New clsSQLEX
        Dim recordset As DataSet

        Dim SQL As String = "  SELECT "
        SQL &= " CUSTOMER_CD, "
        SQL &= " NAME, "
        SQL &= " PHONE, "
        ' The two address columns are joined with +, so the caller shows one combined address
        ' line.
        SQL &= " ADDRESS1 + ADDRESS2 AS ADDRESS "
        SQL &= " FROM "
        SQL &= " TBL_CUSTOMER "

        SQL &= " WHERE "
        ' Values are passed through escapeStr and inserted into the SQL text between single
        ' quotes, not as parameters.
        SQL &= " NAME = '" & escapeStr(customer_name) & "'"
        SQL &= " AND PHONE = '" & escapeStr(customer_phone) & "'"

        SQL &= " ORDER BY CUSTOMER_CD "

        ' The query runs through clsSQLEX, and the caller reads Tables(0) of the DataSet it
        ' returns.
        recordset = sqlEx.SQLQuerys(SQL)

        Return recordset

    End Function


End Class
