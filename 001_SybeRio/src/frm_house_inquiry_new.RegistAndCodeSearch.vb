Partial Public Class frm_house_inquiry_new
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' 引合登録：紹介者（入力時）と引合（折衝中）を一つのトランザクションで登録し、
    ''' 商談コードを insert_business_cd に入れて OK で閉じる（呼び出し元が工事情報入力へ進む）
    ''' </summary>
    Private Sub btn_regist_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_regist.Click
        ' Validation gathers every problem into one message before anything is written, so the
        ' user sees all errors at once. Each check helper is used as returning a true or nonzero
        ' value when its input is wrong, and a wrong value only adds a line to errMsg.
        Try
            Dim errMsg As String = ""

            If checkZenkakuKana(txt_intr_name_kana.Text) Then
                errMsg = errMsg & "紹介者カナが正しくありません。" & vbCrLf
            End If
            ' Or evaluates both halves, so either the top or the bottom part of the zip code
            ' failing produces the same single message.
            If checkSuuji(txt_intr_zip_top.Text) Or checkSuuji(txt_intr_zip_bottom.Text) Then
                errMsg = errMsg & "紹介者郵便番号が正しくありません。" & vbCrLf
            End If
            If checkPhoneNumder(txt_intr_phone_top.Text, txt_intr_phone_middle.Text, txt_intr_phone_bottom.Text) Then
                errMsg = errMsg & "紹介者電話番号1が正しくありません。" & vbCrLf
            End If
            If checkPhoneNumder(txt_intr_mobile_top.Text, txt_intr_mobile_middle.Text, txt_intr_mobile_bottom.Text) Then
                errMsg = errMsg & "紹介者電話番号2が正しくありません。" & vbCrLf
            End If
            If checkPhoneNumder(txt_intr_fax_top.Text, txt_intr_fax_middle.Text, txt_intr_fax_bottom.Text) Then
                errMsg = errMsg & "紹介者FAXが正しくありません。" & vbCrLf
            End If
            If checkDate(cmb_reception_year.Text, cmb_reception_month.Text, cmb_reception_day.Text) Then
                errMsg = errMsg & "受付日が正しくありません。" & vbCrLf
            End If
            ' Only an empty display text is refused here, but the value saved later for the
            ' receptionist and the salesman is SelectedValue, not this text.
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
            If errMsg <> "" Then
                ErrMsgDialog(errMsg)
                Exit Sub
            End If

            ' result starts at 1, so when no introducer field is filled the introducer block is
            ' skipped and the inquiry insert still runs. Every later write runs only while result
            ' is still 1.
            Dim sqlex As New clsSQLEX
            Dim result As Integer = 1
            ' Both codes start out as the values shown here. business_cd is later passed to
            ' insertMemo and copied to insert_business_cd, and nothing in this method sets it
            ' other than the insertInquiry call.
            Dim introducer_cd As String = txt_introducer_cd.Text
            Dim business_cd As String = ""
            ' The three date parts are joined with slashes, in the form year/month/day, and the
            ' same string is used for the inquiry and for the memo.
            Dim reception_date As String = cmb_reception_year.Text & "/" & cmb_reception_month.Text & "/" & cmb_reception_day.Text
            ' The transaction is opened before the first write, so the introducer, its relation,
            ' the inquiry and the memo are committed or rolled back together.
            sqlex.BeginTransaction()

            '紹介者
            If introducer_cd <> "" Or txt_intr_name.Text <> "" Or txt_intr_name_kana.Text <> "" Then
                ' Empty parts are still joined with hyphens, so a blank zip code is stored as "-"
                ' and a blank phone, mobile or fax as "--".
                Dim zip_code As String = txt_intr_zip_top.Text & "-" & txt_intr_zip_bottom.Text
                Dim phone As String = txt_intr_phone_top.Text & "-" & txt_intr_phone_middle.Text & "-" & txt_intr_phone_bottom.Text
                Dim mobile As String = txt_intr_mobile_top.Text & "-" & txt_intr_mobile_middle.Text & "-" & txt_intr_mobile_bottom.Text
                Dim fax As String = txt_intr_fax_top.Text & "-" & txt_intr_fax_middle.Text & "-" & txt_intr_fax_bottom.Text
                ' An empty introducer code means a new introducer row. Any other code updates the
                ' existing introducer with the values now on the form.
                If introducer_cd = "" Then
                    result = insertIntroducer(sqlex, introducer_cd, txt_customer_code.Text, txt_intr_name.Text, txt_intr_name_kana.Text, zip_code, txt_intr_address1.Text, txt_intr_address2.Text, phone, mobile, fax, txt_intr_memo.Text)
                Else
                    result = updateIntroducer(sqlex, introducer_cd, txt_customer_code.Text, txt_intr_name.Text, txt_intr_name_kana.Text, zip_code, txt_intr_address1.Text, txt_intr_address2.Text, phone, mobile, fax, txt_intr_memo.Text)
                End If
                ' The customer–introducer link is added only when the introducer write returned 1
                ' and checkIntroducerRelation reports 0 for the pair, which keeps the same pair
                ' from being linked twice.
                If result = 1 And checkIntroducerRelation(select_customer_cd, introducer_cd) = 0 Then
                    result = insertIntroducerRelation(sqlex, select_customer_cd, introducer_cd)
                End If
            End If

            '引合（折衝中）
            If result = 1 Then
                ' A new inquiry always starts in STATUS_NEGOTIATIONS. Division, rank and
                ' construction form are saved by their display text.
                result = insertInquiry(sqlex, business_cd, select_customer_cd, select_house_cd, reception_date, CType(cmb_receptionist.SelectedValue, String), cmb_inquiry_div.Text, CStr(STATUS_NEGOTIATIONS), CType(cmb_salesman.SelectedValue, String), cmb_rank.Text, txt_inquiry_memo.Text, cmb_construction_form.Text)
            End If
            '交渉申し送り事項
            If result = 1 And txt_inquiry_memo.Text <> "" Then
                ' A memo row is added only when the memo box has text, dated with the reception
                ' date, so the memo is stored both on the inquiry and as a separate memo row.
                result = insertMemo(sqlex, business_cd, reception_date, txt_inquiry_memo.Text, "")
            End If

            ' Any step that returns something other than 1 undoes every write in the transaction
            ' and leaves the dialog open, so the user can correct the input and press the button
            ' again.
            If result <> 1 Then
                sqlex.RollbackTransaction()
                ErrMsgDialog("登録に失敗しました。")
                Exit Sub
            End If
            sqlex.CommitTransaction()

            ' insert_business_cd is set only after the commit, just before DialogResult OK closes
            ' the modal dialog, so a caller that sees OK can read the new code.
            insert_business_cd = business_cd
            Me.DialogResult = Windows.Forms.DialogResult.OK

        Catch ex As Exception
            ' Any exception is logged with its stack trace and shown as message 90001, and End
            ' then stops the whole application.
            Dim log As clsLog = New clsLog()
            log.outErrLog(ex.Message + vbCrLf + ex.StackTrace)
            mdl_Err.ErrMsgDialog_2(getErrMsg("90001", ex))
            End
        End Try
    End Sub

    ''' <summary>
    ''' Both buttons run the same introducer search on txt_intr_customer_cd, and sender is never
    ''' read.
    ''' </summary>
    Private Sub btn_cus_search_cd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_cus_search_cd.Click, btn_intr_search_cd.Click
        Dim ds As DataSet
        Dim frmCus As frm_selectCustomer

        Try
            ' The picker is only shown when the search returns more than one row. For exactly one
            ' row, setIntroducerSearchData fills the fields straight from ds instead.
            frmCus = New frm_selectCustomer()
            '背景色設定
            frmCus.BackColor = System.Drawing.Color.FromArgb(CType(CType(200, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(255, Byte), Integer))

            '紹介者顧客コードの入力チェック
            If txt_intr_customer_cd.Text = "" Then
                ' Only an empty string is refused here; a code made of spaces still goes on to the
                ' search.
                mdl_Err.ErrMsgDialog("顧客コードを入力して紹介者顧客コード検索ボタンを押してください。")
                ' Leaving here keeps every introducer field as it was.
                Exit Sub
            End If

            '紹介者データセットの作成
            ds = selectCustomerFromIntroducerCode(txt_intr_customer_cd.Text)

            '紹介者データの件数で処理を分ける
            If ds.Tables(0).Rows.Count = 0 Then
                '紹介者データなしでメッセージを表示する。
                mdl_Err.ErrMsgDialog("紹介者が見つかりませんでした。")
            ElseIf ds.Tables(0).Rows.Count = 1 Then
                '紹介者データが１件ヒットでデータをセットする
                Call setIntroducerSearchData(ds)
            ElseIf ds.Tables(0).Rows.Count > 1 Then
                ' The picker gets only the searched code and the caller's name, not the rows
                ' already found in ds.
                frmCus.customer_search_code = txt_intr_customer_cd.Text
                frmCus.from_name = "frm_inquiry_new"
                ' Any result other than Cancel copies the picked customer's fields into this form.
                If Not frmCus.ShowDialog() = Windows.Forms.DialogResult.Cancel Then
                    ' A zero introducer code from the picker leaves the field blank rather than
                    ' showing 0.
                    If frmCus.select_introducer_cd = 0 Then
                        txt_introducer_cd.Text = ""
                    Else
                        txt_introducer_cd.Text = frmCus.select_introducer_cd
                    End If
                    ' The picked code goes into txt_customer_code, so the text typed into
                    ' txt_intr_customer_cd stays as entered.
                    txt_customer_code.Text = frmCus.select_customer_cd
                    ' The rest of the fields are copied one to one. Zip, phone, mobile and fax
                    ' come back already split into the parts that match the split text boxes on
                    ' this form.
                    txt_intr_name.Text = frmCus.select_name
                    txt_intr_name_kana.Text = frmCus.select_name_kana
                    txt_intr_zip_top.Text = frmCus.select_zip_code_top
                    txt_intr_zip_bottom.Text = frmCus.select_zip_code_bottom
                    txt_intr_address1.Text = frmCus.select_address1
                    txt_intr_address2.Text = frmCus.select_address2
                    txt_intr_phone_top.Text = frmCus.select_phone_top
                    txt_intr_phone_middle.Text = frmCus.select_phone_middle
                    txt_intr_phone_bottom.Text = frmCus.select_phone_bottom
                    txt_intr_mobile_top.Text = frmCus.select_mobile_top
                    txt_intr_mobile_middle.Text = frmCus.select_mobile_middle
                    txt_intr_mobile_bottom.Text = frmCus.select_mobile_bottom
                    txt_intr_fax_top.Text = frmCus.select_fax_top
                    txt_intr_fax_middle.Text = frmCus.select_fax_middle
                    txt_intr_fax_bottom.Text = frmCus.select_fax_bottom
                    txt_intr_memo.Text = frmCus.select_memo
                End If
            End If

        Catch ex As Exception
            ' The message and stack trace are logged before the dialog is shown, and the
            ' application ends after it, so any failure in this handler, including inside the
            ' picker, closes the program.
            Dim log As clsLog = New clsLog()
            log.outErrLog(ex.Message + vbCrLf + ex.StackTrace)
            mdl_Err.ErrMsgDialog_2(getErrMsg("90001", ex))
            End
        End Try
    End Sub

End Class
