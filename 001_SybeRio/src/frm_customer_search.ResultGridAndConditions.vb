' Drives the customer search form's result grid and its saved search condition panel. The form
' runs as an MDI child of MainWindow. A grid click checks and takes a per-customer lock before it
' opens another screen. The edit button loads the customer read-only into MainWindow's customer
' info form. The delete button fills MainWindow's delete confirmation form. The history button
' opens a modal dialog chosen by how many construction records the customer has. Registering and
' deleting conditions write to the database, then call refreshSearchCondition to rebuild the five
' slots. Every handler logs any exception, shows error 90001 and ends the application.
Partial Public Class frm_customer_search
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' 検索結果表示グリッドのセルがクリックされた
    ''' </summary>
    ''' <param name="sender">イベントの呼び出し</param>
    ''' <param name="e">検索結果表示グリッドのセル押下イベント引数</param>
    ''' <remarks></remarks>
    Private Sub dg_search_CellContentClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dg_search.CellContentClick

        ' Any exception in the three branches below, including a lookup that returns no rows, goes
        ' to the single Catch at the end.
        Try
            ' Columns are matched by their Name. RowIndex >= 0 ignores clicks on the header row,
            ' whose index is -1.
            If dg_search.Columns(e.ColumnIndex).Name = "col_edit" And e.RowIndex >= 0 Then
                '編集ボタン押下

                Dim customerCd As String = dg_search.Rows(e.RowIndex).Cells("col_customer_cd").Value

                '「他のユーザが変更中の場合、エラーメッセージを出して終了する。
                If mdl_Common.checkLockCustomer(customerCd) = True Then
                    'エラーメッセージを画面に表示する。
                    mdl_Err.ErrMsgDialog("他のユーザが変更中です。")

                    ' Leaving here means the detail page is never shown for a customer whose lock
                    ' is held elsewhere, and no lock is taken.
                    Exit Sub
                End If

                '顧客ロック
                mdl_Common.LockCustomer(customerCd)

                ' The form has to be hosted in a MainWindow MDI container. Otherwise mw cannot be
                ' used and the next call fails into the Catch.
                Dim mw As MainWindow = Me.MdiParent
                ' The detail page is shown first, and its controls are then cleared and filled in
                ' the steps below.
                mw.Event_顧客マスター個別表示ページ()

                Dim dt_search As DataTable = dg_search.DataSource

                ' The family tab is selected before the data loads, so the detail page opens on
                ' it.
                mw.frmCustomerInfo.tab_customer.SelectedTab = mw.frmCustomerInfo.page_family
                '顧客情報クリア
                'COMMON
                mdl_ClearFormValue.clearCustomerInfo(mw)
                '顧客情報セット
                'COMMON
                mdl_SetFormValue.setCustomerComon(mw, customerCd)
                ' These loaders run after clearCustomerInfo, so fields left over from a customer
                ' shown earlier are reset before this customer's common, job, family, pet,
                ' introducer, history and house data are written. setHouseInfo is given an empty
                ' string as its third argument.
                mdl_SetFormValue.setJobInfo(mw, customerCd)
                mdl_SetFormValue.setFamilyList(mw, customerCd)
                mdl_SetFormValue.setPetList(mw, customerCd)
                mdl_SetFormValue.setIntroducerList(mw, customerCd)
                mdl_SetFormValue.setHistoryInfo(mw, customerCd)
                mdl_SetFormValue.setHouseInfo(mw, customerCd, "")
                ' The page opens in view mode: input is disabled through setControlEnabled(False),
                ' and the modify and cancel buttons are disabled as well.
                mw.frmCustomerInfo.setControlEnabled(False)


                ' Both buttons are turned off together, so the page starts with no edit action
                ' available until other code enables them.
                mw.frmCustomerInfo.btn_customer_modify.Enabled = False
                mw.frmCustomerInfo.btn_customer_cancel.Enabled = False

                '２．顧客の詳細表示ページ（frm_customer_detail.vb）の back_search_row_index_customer にカレント行を返す。
                mw.frmCustomerInfo.first_displayed_scrolling_row_index = dg_search.FirstDisplayedScrollingRowIndex

                'frm_customer_info.page_houseのコントロールを制御
                mw.frmCustomerInfo.setControlEnabled_house(False)
                'frm_customer_info.page_jobのコントロールを制御
                mw.frmCustomerInfo.setControlEnabled_job(False)

                ' The job page buttons are disabled in the same way as the customer page buttons.
                ' The customer lock taken above is still held when this branch returns; nothing in
                ' this method releases it.
                mw.frmCustomerInfo.btn_job_modify.Enabled = False
                mw.frmCustomerInfo.btn_job_cancel.Enabled = False

            ElseIf dg_search.Columns(e.ColumnIndex).Name = "col_del" And e.RowIndex >= 0 Then
                '削除ボタン押下

                Dim customerCd As String = dg_search.Rows(e.RowIndex).Cells("col_customer_cd").Value

                '「他のユーザが変更中の場合、エラーメッセージを出して終了する。
                If mdl_Common.checkLockCustomer(customerCd) = True Then
                    'エラーメッセージを画面に表示する。
                    mdl_Err.ErrMsgDialog("他のユーザが変更中です。")

                    ' A locked customer ends the delete click here, before the delete confirmation
                    ' page is shown or filled.
                    Exit Sub
                End If


                ' The same MainWindow MDI parent is required here as in the edit branch.
                Dim mw As MainWindow = Me.MdiParent
                '顧客の削除確認ページ表示
                mw.Event_顧客の削除確認ページ()

                Dim dt_search As DataTable = dg_search.DataSource

                Dim dsResult As DataSet
                ' Attribute captions are loaded with an empty filter. Each row's ATTRIBUTE_KEY
                ' routes its first column to a caption label: key 1 to lbl_attribute, 2 to
                ' lbl_attribute1, 3 to lbl_attribute2. Other keys are ignored. For example, a row
                ' with key 2 and text "Area" sets lbl_attribute1 to "Area".
                dsResult = mdl_systemSQL.selectCustomerAttribute("")
                If dsResult.Tables(0).Rows.Count > 0 Then
                    For i As Integer = 0 To dsResult.Tables(0).Rows.Count - 1
                        ' CInt needs a numeric ATTRIBUTE_KEY. A value that cannot be converted
                        ' raises an exception that the Catch handles.
                        Select Case CInt(dsResult.Tables(0).Rows(i)("ATTRIBUTE_KEY"))
                            Case 1
                                mw.frmCustomerDelete.lbl_attribute.Text = dsResult.Tables(0).Rows(i).Item(0)
                            Case 2
                                mw.frmCustomerDelete.lbl_attribute1.Text = dsResult.Tables(0).Rows(i).Item(0)
                            Case 3
                                mw.frmCustomerDelete.lbl_attribute2.Text = dsResult.Tables(0).Rows(i).Item(0)
                        End Select

                    Next
                End If
                '顧客情報取得
                dsResult = mdl_CunstomerSQL.getCustomerInfo(dg_search.Rows(e.RowIndex).Cells("col_customer_cd").Value)
                '結果設定
                mw.frmCustomerDelete.lbl_customer_cd.Text = mdl_Common.convertDBNull(dsResult.Tables(0).Rows(0)("CUSTOMER_CD"))
                ' Every field below reads row 0 of the getCustomerInfo result without checking the
                ' count. If the customer is not found, indexing fails and the Catch ends the
                ' application.
                mw.frmCustomerDelete.lbl_recognition.Text = mdl_Common.convertDBNull(dsResult.Tables(0).Rows(0)("RECOGNITION_NUMBER"))
                mw.frmCustomerDelete.txt_name.Text = mdl_Common.convertDBNull(dsResult.Tables(0).Rows(0)("NAME"))
                mw.frmCustomerDelete.txt_name_kana.Text = mdl_Common.convertDBNull(dsResult.Tables(0).Rows(0)("NAME_KANA"))
                mw.frmCustomerDelete.lbl_zip.Text = mdl_Common.convertDBNull(dsResult.Tables(0).Rows(0)("ZIP_CODE"))
                ' A zip code that is only the separator "-" is shown blank. Any other text, such
                ' as "123-", is kept as it is.
                If mw.frmCustomerDelete.lbl_zip.Text = "-" Then
                    mw.frmCustomerDelete.lbl_zip.Text = ""
                End If
                mw.frmCustomerDelete.txt_address.Text = mdl_Common.convertDBNull(dsResult.Tables(0).Rows(0)("ADDRESS1"))
                mw.frmCustomerDelete.txt_address2.Text = mdl_Common.convertDBNull(dsResult.Tables(0).Rows(0)("ADDRESS2"))
                mw.frmCustomerDelete.lbl_phone.Text = mdl_Common.convertDBNull(dsResult.Tables(0).Rows(0)("PHONE"))
                ' A phone value of exactly "--" is shown blank. The fax and mobile fields below
                ' follow the same rule.
                If mw.frmCustomerDelete.lbl_phone.Text = "--" Then
                    mw.frmCustomerDelete.lbl_phone.Text = ""
                End If
                mw.frmCustomerDelete.lbl_fax.Text = mdl_Common.convertDBNull(dsResult.Tables(0).Rows(0)("FAX"))
                If mw.frmCustomerDelete.lbl_fax.Text = "--" Then
                    mw.frmCustomerDelete.lbl_fax.Text = ""
                End If
                mw.frmCustomerDelete.lbl_mobile.Text = mdl_Common.convertDBNull(dsResult.Tables(0).Rows(0)("MOBILE"))
                If mw.frmCustomerDelete.lbl_mobile.Text = "--" Then
                    mw.frmCustomerDelete.lbl_mobile.Text = ""
                End If
                mw.frmCustomerDelete.lbl_mail.Text = mdl_Common.convertDBNull(dsResult.Tables(0).Rows(0)("MAIL"))
                ' A mail value of exactly "@" is shown blank.
                If mw.frmCustomerDelete.lbl_mail.Text = "@" Then
                    mw.frmCustomerDelete.lbl_mail.Text = ""
                End If
                mw.frmCustomerDelete.lbl_birthday.Text = mdl_Common.convertDBNull(dsResult.Tables(0).Rows(0)("BIRTHDAY"))
                mw.frmCustomerDelete.lbl_sex.Text = mdl_Common.convertDBNull(dsResult.Tables(0).Rows(0)("SEX"))
                mw.frmCustomerDelete.lbl_kind.Text = mdl_Common.convertDBNull(dsResult.Tables(0).Rows(0)("CORPORATION_KIND"))
                mw.frmCustomerDelete.txt_memo.Text = mdl_Common.convertDBNull(dsResult.Tables(0).Rows(0)("MEMO"))
                mw.frmCustomerDelete.lbl_rank.Text = mdl_Common.convertDBNull(dsResult.Tables(0).Rows(0)("RANK"))
                ' These three values go beside the three caption labels filled from attribute keys
                ' 1, 2 and 3 above, in that order.
                mw.frmCustomerDelete.lbl_attribute_value.Text = mdl_Common.convertDBNull(dsResult.Tables(0).Rows(0)("ATTRIBUTE"))
                mw.frmCustomerDelete.lbl_attribute_value1.Text = mdl_Common.convertDBNull(dsResult.Tables(0).Rows(0)("ATTRIBUTE1"))
                mw.frmCustomerDelete.lbl_attribute_value2.Text = mdl_Common.convertDBNull(dsResult.Tables(0).Rows(0)("ATTRIBUTE2"))
                mw.frmCustomerDelete.lbl_salesman.Text = mdl_Common.convertDBNull(dsResult.Tables(0).Rows(0)("SALESMAN_NAME"))

                ' The customer code is read again from the grid cell, so it matches customerCd.
                ' "0" is passed as the second argument of selectJob.
                dsResult = mdl_CunstomerSQL.selectJob(dg_search.Rows(e.RowIndex).Cells("col_customer_cd").Value, "0")
                ' Job fields are filled only when exactly one row comes back. With zero or several
                ' rows, the job labels on frmCustomerDelete are cleared.
                If dsResult.Tables(0).Rows.Count = 1 Then
                    mw.frmCustomerDelete.lbl_job.Text = mdl_Common.convertDBNull(dsResult.Tables(0).Rows(0)("OCCUPATION"))
                    mw.frmCustomerDelete.lbl_corp_name.Text = mdl_Common.convertDBNull(dsResult.Tables(0).Rows(0)("COMPANY_NAME"))
                    mw.frmCustomerDelete.lbl_section.Text = mdl_Common.convertDBNull(dsResult.Tables(0).Rows(0)("SECTION"))
                    mw.frmCustomerDelete.lbl_post.Text = mdl_Common.convertDBNull(dsResult.Tables(0).Rows(0)("POST"))
                    ' The job address and contact fields use the same blanking rules as the
                    ' customer fields: zip "-", phones and fax "--", mail "@".
                    mw.frmCustomerDelete.lbl_job_zip.Text = mdl_Common.convertDBNull(dsResult.Tables(0).Rows(0)("ZIP_CODE"))
                    If mw.frmCustomerDelete.lbl_job_zip.Text = "-" Then
                        mw.frmCustomerDelete.lbl_job_zip.Text = ""
                    End If
                    mw.frmCustomerDelete.txt_job_address.Text = mdl_Common.convertDBNull(dsResult.Tables(0).Rows(0)("ADDRESS1"))
                    mw.frmCustomerDelete.txt_job_address2.Text = mdl_Common.convertDBNull(dsResult.Tables(0).Rows(0)("ADDRESS2"))
                    mw.frmCustomerDelete.lbl_job_phone.Text = mdl_Common.convertDBNull(dsResult.Tables(0).Rows(0)("PHONE"))
                    If mw.frmCustomerDelete.lbl_job_phone.Text = "--" Then
                        mw.frmCustomerDelete.lbl_job_phone.Text = ""
                    End If
                    mw.frmCustomerDelete.lbl_job_direct.Text = mdl_Common.convertDBNull(dsResult.Tables(0).Rows(0)("DIRECT_TEL"))
                    If mw.frmCustomerDelete.lbl_job_direct.Text = "--" Then
                        mw.frmCustomerDelete.lbl_job_direct.Text = ""
                    End If
                    mw.frmCustomerDelete.lbl_job_fax.Text = mdl_Common.convertDBNull(dsResult.Tables(0).Rows(0)("FAX"))
                    If mw.frmCustomerDelete.lbl_job_fax.Text = "--" Then
                        mw.frmCustomerDelete.lbl_job_fax.Text = ""
                    End If
                    mw.frmCustomerDelete.lbl_job_mail.Text = mdl_Common.convertDBNull(dsResult.Tables(0).Rows(0)("MAIL"))
                    If mw.frmCustomerDelete.lbl_job_mail.Text = "@" Then
                        mw.frmCustomerDelete.lbl_job_mail.Text = ""
                    End If
                    mw.frmCustomerDelete.txt_job_memo.Text = mdl_Common.convertDBNull(dsResult.Tables(0).Rows(0)("MEMO"))
                Else
                    mw.frmCustomerDelete.lbl_job.Text = ""
                    mw.frmCustomerDelete.lbl_corp_name.Text = ""
                    mw.frmCustomerDelete.lbl_section.Text = ""
                    mw.frmCustomerDelete.lbl_post.Text = ""
                    mw.frmCustomerDelete.lbl_job_zip.Text = ""
                    mw.frmCustomerDelete.txt_job_address.Text = ""
                    mw.frmCustomerDelete.txt_job_address2.Text = ""
                    mw.frmCustomerDelete.lbl_job_phone.Text = ""
                    mw.frmCustomerDelete.lbl_job_direct.Text = ""
                    mw.frmCustomerDelete.lbl_job_fax.Text = ""
                    mw.frmCustomerDelete.lbl_job_mail.Text = ""
                    mw.frmCustomerDelete.txt_job_memo.Text = ""
                End If


                '２．顧客の詳細表示ページ（frm_customer_detail.vb）の back_search_row_index_customer にカレント行を返す。
                mw.frmCustomerDelete.first_displayed_scrolling_row_index = dg_search.FirstDisplayedScrollingRowIndex

            ElseIf dg_search.Columns(e.ColumnIndex).Name = "col_history" And e.RowIndex >= 0 Then
                '履歴ボタン押下

                Dim customerCd As String = dg_search.Rows(e.RowIndex).Cells("col_customer_cd").Value
                ' All construction rows for the customer are fetched with an empty string and
                ' False. The row count then decides the path: none shows a message, one opens a
                ' dialog for that record, and more opens the list dialog.
                Dim dsConstruction As DataSet = mdl_CunstomerSQL.selectConstruction(customerCd, "", False)

                Select Case dsConstruction.Tables(0).Rows.Count

                    Case 0
                        ' This path takes no lock, so nothing has to be released before returning.
                        MsgBox("工事履歴情報が存在しません。", MsgBoxStyle.Information, "TOTOお客様情報管理ソフト")
                        Exit Sub

                    ' The lock is checked only once a record is known to exist. A customer with no
                    ' records gets the message even while locked.
                    Case 1
                        '「他のユーザが変更中の場合、エラーメッセージを出して終了する。
                        If mdl_Common.checkLockCustomer(customerCd) = True Then
                            'エラーメッセージを画面に表示する。
                            mdl_Err.ErrMsgDialog("他のユーザが変更中です。")

                            Exit Sub
                        End If

                        '顧客ロック
                        mdl_Common.LockCustomer(customerCd)

                        ' STATUS picks the dialog. 1 is inquiry edit, 2 order, 3 delivery, 4
                        ' cancel, 5 stop, 6 postponement. For example, STATUS 3 opens frm_delivery
                        ' with the record's BUSINESS_CD. Any other value opens nothing, but the
                        ' lock is still released afterwards.
                        Select Case CInt(dsConstruction.Tables(0).Rows(0)("STATUS"))
                            Case 1
                                'qネクスト問合せ



                                Dim frmCustomerInquiry As New frm_inquiry_edit
                                ' The inquiry dialog gets the business, customer and house codes
                                ' and the house name from the record. The customer name and phone
                                ' come from the clicked grid row.
                                frmCustomerInquiry.select_business_cd = dsConstruction.Tables(0).Rows(0)("BUSINESS_CD")
                                frmCustomerInquiry.select_customer_cd = customerCd
                                frmCustomerInquiry.select_house_cd = dsConstruction.Tables(0).Rows(0)("HOUSE_CD")
                                frmCustomerInquiry.lbl_coustomer_name.Text = dg_search.Rows(e.RowIndex).Cells("col_name").Value
                                frmCustomerInquiry.lbl_phone.Text = dg_search.Rows(e.RowIndex).Cells("col_phone").Value
                                frmCustomerInquiry.lbl_house_name.Text = dsConstruction.Tables(0).Rows(0)("HOUSE_NAME")

                                ' The dialog's result is not acted on. The call only waits for the
                                ' modal dialog to close before it is disposed.
                                If frmCustomerInquiry.ShowDialog() = DialogResult.OK Then

                                End If
                                ' A form shown with ShowDialog is not disposed when it closes, so
                                ' each branch disposes its dialog explicitly.
                                frmCustomerInquiry.Dispose()


                            Case 2
                                'qネクスト発注



                                Dim frm_order_page As New frm_order
                                ' The order, delivery, cancel, stop and postponement dialogs get
                                ' only the record's BUSINESS_CD.
                                frm_order_page.select_business_cd = dsConstruction.Tables(0).Rows(0)("BUSINESS_CD")
                                If frm_order_page.ShowDialog() = DialogResult.OK Then
                                End If
                                frm_order_page.Dispose()


                            Case 3
                                'q納品

                                'モーダルダイアログ表示
                                Dim frm_delivery_page As New frm_delivery
                                frm_delivery_page.select_business_cd = dsConstruction.Tables(0).Rows(0)("BUSINESS_CD")

                                If frm_delivery_page.ShowDialog() = DialogResult.OK Then
                                End If
                                frm_delivery_page.Dispose()


                            Case 4
                                'qキャンセル

                                'モーダルダイアログ表示
                                Dim frm_cancel_page As New frm_cancel
                                frm_cancel_page.select_business_cd = dsConstruction.Tables(0).Rows(0)("BUSINESS_CD")

                                If frm_cancel_page.ShowDialog() = DialogResult.OK Then

                                End If
                                frm_cancel_page.Dispose()
                            Case 5
                                'q見合せ


                                'モーダルダイアログ表示
                                Dim frm_stop_page As New frm_stop()
                                frm_stop_page.select_business_cd = dsConstruction.Tables(0).Rows(0)("BUSINESS_CD")

                                If frm_stop_page.ShowDialog() = DialogResult.OK Then

                                End If
                                frm_stop_page.Dispose()

                            Case 6
                                'q保留



                                'モーダルダイアログ表示
                                Dim frm_postponement_page As New frm_postponement()
                                frm_postponement_page.select_business_cd = dsConstruction.Tables(0).Rows(0)("BUSINESS_CD")

                                If frm_postponement_page.ShowDialog() = DialogResult.OK Then

                                End If
                                frm_postponement_page.Dispose()

                        End Select
                        ' The lock taken for the single-record case is released after whichever
                        ' dialog closes. If an exception occurs first, the Catch ends the
                        ' application before this runs.
                        mdl_Common.unLockCustomer()

                    ' Reached with two or more construction rows. The customer picks the record
                    ' from a business history list.
                    Case Else
                        ' 複数の時、取引一覧

                        Dim frm_history As New frm_business_history
                        frm_history.select_customer_cd = customerCd
                        frm_history.select_customer_name = dg_search.Rows(e.RowIndex).Cells("col_name").Value
                        frm_history.select_customer_tel = dg_search.Rows(e.RowIndex).Cells("col_phone").Value

                        frm_history.dg_history.AutoGenerateColumns = False
                        ' The same query is run again to bind the list. With AutoGenerateColumns
                        ' off, only columns already defined on dg_history are shown.
                        frm_history.dg_history.DataSource = mdl_CunstomerSQL.selectConstruction(customerCd, "", False).Tables(0)

                        '「他のユーザが変更中の場合、エラーメッセージを出して終了する。
                        If mdl_Common.checkLockCustomer(customerCd) = True Then
                            'エラーメッセージを画面に表示する。
                            mdl_Err.ErrMsgDialog("他のユーザが変更中です。")

                            ' The dialog already exists at this point, so it is disposed before
                            ' leaving on a lock conflict.
                            frm_history.Dispose()
                            Exit Sub
                        End If

                        '顧客ロック
                        mdl_Common.LockCustomer(customerCd)

                        ' The lock stays held while the history dialog is open and is released
                        ' once it closes.
                        If frm_history.ShowDialog = DialogResult.OK Then

                        End If
                        '破棄
                        frm_history.Dispose()
                        mdl_Common.unLockCustomer()

                End Select

            End If
        Catch ex As Exception
            ' The log gets the message and stack trace. Error 90001 is then shown, and End
            ' terminates the whole application, so any lock taken earlier in this click is not
            ' released here.
            Dim log As New clsLog
            log.outErrLog(ex.Message + vbCrLf + ex.StackTrace)
            mdl_Err.ErrMsgDialog_2(mdl_Common.getErrMsg("90001", ex))
            End
        End Try

    End Sub

    ''' <summary>
    ''' 検索条件登録ボタンがクリックされた
    ''' </summary>
    ''' <param name="sender">イベントの呼び出し</param>
    ''' <param name="e">検索条件登録ボタンクリックイベント引数</param>
    ''' <remarks></remarks>
    ''' <history>
    ''' </history>
    Private Sub btn_condition_regist_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_condition_regist.Click

        'frm_condition_regist.vb
        Dim frm As frm_condition_regist

        Try
            ' The dialog is created before the limit check, which is why the early exit below
            ' disposes it.
            frm = New frm_condition_regist()
            '検索条件数
            Dim count As Integer = mdl_CunstomerSQL.getSearchConditionNum(mdl_Common.LOGIN_ID)
            '検索条件が5件の場合は登録できない
            If count >= 5 Then
                '警告メッセージを画面に表示する。 
                mdl_Err.ErrMsgDialog("検索条件が５つ登録されています。")

                ' Each LOGIN_ID may hold at most five saved conditions. A count of 5 or more shows
                ' the warning and registers nothing.
                frm.Dispose()
                Exit Sub
            End If

            '検索条件登録画面表示モーダルダイアログ
            If frm.ShowDialog = DialogResult.OK Then
                '入力された内容をINSERTする。
                mdl_CunstomerSQL.insert_search_condition(mdl_Common.LOGIN_ID, frm.txt_condition.Text, lbl_searchSQL.Text, lbl_SearchCondition.Text)
                '検索条件を再表示する。(リフレッシュする)
                refreshSearchCondition()

                ' After a successful save, the current search text from lbl_searchSQL and
                ' lbl_SearchCondition has been stored under the entered name. The button is
                ' disabled so the same search is not registered twice; a cancelled dialog leaves
                ' it enabled.
                btn_condition_regist.Enabled = False
            End If
            ' The dialog is disposed whether it was confirmed or cancelled.
            frm.Dispose()


        Catch ex As Exception
            Dim log As New clsLog
            log.outErrLog(ex.Message + vbCrLf + ex.StackTrace)
            'エラーメッセージを画面に表示する。
            mdl_Err.ErrMsgDialog_2(mdl_Common.getErrMsg("90001", ex))
            End
        End Try

    End Sub

    ''' <summary>
    ''' 検索条件１を削除するボタンがクリックされた。
    ''' </summary>
    ''' <param name="sender">イベントの呼び出し</param>
    ''' <param name="e">検索条件１を削除するボタンクリックイベント引数</param>
    ''' <remarks></remarks>
    ''' <history>
    ''' </history>
    Private Sub btn_delete_search_item_1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_delete_search_item_1.Click

        Try
            ' The confirmation shows slot 1's label text, and only OK deletes. The string "1" is
            ' the slot number that refreshSearchCondition reads back as SEARCH_NO to find the slot
            ' controls.
            If MsgBox(lbl_search_item_1.Text & "を削除してもよろしいですか？", MsgBoxStyle.OkCancel + MsgBoxStyle.Exclamation, "検索条件削除確認") = MsgBoxResult.Ok Then
                '削除処理
                Dim sqlEx As New clsSQLEX
                ' The delete runs inside a clsSQLEX transaction and is committed before the panel
                ' is refreshed, so the reload no longer lists the removed slot. A failure before
                ' the commit goes to the Catch, which ends the application.
                sqlEx.BeginTransaction()
                mdl_CunstomerSQL.delete_search_condition(sqlEx, mdl_Common.LOGIN_ID, "1")
                sqlEx.CommitTransaction()
                refreshSearchCondition()
            End If
        Catch ex As Exception
            Dim log As New clsLog
            log.outErrLog(ex.Message + vbCrLf + ex.StackTrace)
            'エラーメッセージを画面に表示する。
            mdl_Err.ErrMsgDialog_2(mdl_Common.getErrMsg("90001", ex))

            End
        End Try

    End Sub
    ''' <summary>
    ''' 検索条件２を削除するボタンがクリックされた。
    ''' </summary>
    ''' <param name="sender">イベントの呼び出し</param>
    ''' <param name="e">検索条件２を削除するボタンクリックイベント引数</param>
    ''' <remarks></remarks>
    ''' <history>
    ''' </history>
    Private Sub btn_delete_search_item_2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_delete_search_item_2.Click

        Try
            ' Same flow as the slot 1 handler, for slot number "2" and its label.
            If MsgBox(lbl_search_item_2.Text & "を削除してもよろしいですか？", MsgBoxStyle.OkCancel + MsgBoxStyle.Exclamation, "検索条件削除確認") = MsgBoxResult.Ok Then
                '削除処理
                Dim sqlEx As New clsSQLEX
                sqlEx.BeginTransaction()
                mdl_CunstomerSQL.delete_search_condition(sqlEx, mdl_Common.LOGIN_ID, "2")
                sqlEx.CommitTransaction()
                refreshSearchCondition()
            End If
        Catch ex As Exception
            Dim log As New clsLog
            log.outErrLog(ex.Message + vbCrLf + ex.StackTrace)
            'エラーメッセージを画面に表示する。
            mdl_Err.ErrMsgDialog_2(mdl_Common.getErrMsg("90001", ex))

            End
        End Try

    End Sub
    ''' <summary>
    ''' 検索条件３を削除するボタンがクリックされた。
    ''' </summary>
    ''' <param name="sender">イベントの呼び出し</param>
    ''' <param name="e">検索条件３を削除するボタンクリックイベント引数</param>
    ''' <remarks></remarks>
    ''' <history>
    ''' </history>
    Private Sub btn_delete_search_item_3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_delete_search_item_3.Click

        Try
            ' Same flow as the slot 1 handler, for slot number "3" and its label.
            If MsgBox(lbl_search_item_3.Text & "を削除してもよろしいですか？", MsgBoxStyle.OkCancel + MsgBoxStyle.Exclamation, "検索条件削除確認") = MsgBoxResult.Ok Then
                '削除処理
                Dim sqlEx As New clsSQLEX
                sqlEx.BeginTransaction()
                mdl_CunstomerSQL.delete_search_condition(sqlEx, mdl_Common.LOGIN_ID, "3")
                sqlEx.CommitTransaction()
                refreshSearchCondition()
            End If

        Catch ex As Exception
            Dim log As New clsLog
            log.outErrLog(ex.Message + vbCrLf + ex.StackTrace)
            'エラーメッセージを画面に表示する。
            mdl_Err.ErrMsgDialog_2(mdl_Common.getErrMsg("90001", ex))

            End
        End Try

    End Sub
    ''' <summary>
    ''' 検索条件４を削除するボタンがクリックされた。
    ''' </summary>
    ''' <param name="sender">イベントの呼び出し</param>
    ''' <param name="e">検索条件４を削除するボタンクリックイベント引数</param>
    ''' <remarks></remarks>
    ''' <history>
    ''' </history>
    Private Sub btn_delete_search_item_4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_delete_search_item_4.Click

        Try
            ' Same flow as the slot 1 handler, for slot number "4" and its label.
            If MsgBox(lbl_search_item_4.Text & "を削除してもよろしいですか？", MsgBoxStyle.OkCancel + MsgBoxStyle.Exclamation, "検索条件削除確認") = MsgBoxResult.Ok Then
                '削除処理
                Dim sqlEx As New clsSQLEX
                sqlEx.BeginTransaction()
                mdl_CunstomerSQL.delete_search_condition(sqlEx, mdl_Common.LOGIN_ID, "4")
                sqlEx.CommitTransaction()
                refreshSearchCondition()
            End If

        Catch ex As Exception
            Dim log As New clsLog
            log.outErrLog(ex.Message + vbCrLf + ex.StackTrace)
            'エラーメッセージを画面に表示する。
            mdl_Err.ErrMsgDialog_2(mdl_Common.getErrMsg("90001", ex))

            End
        End Try

    End Sub

    ''' <summary>
    ''' 検索条件のGUIのみを初期化する
    ''' </summary>
    ''' <remarks></remarks>
    ''' <history>
    ''' </history>
    Public Sub refreshSearchCondition()
        Try


            ' All five slots are blanked and disabled first, so a slot whose record no longer
            ' exists stays empty after the reload.
            lbl_search_item_1.Text = ""
            lbl_search_item_2.Text = ""
            lbl_search_item_3.Text = ""
            lbl_search_item_4.Text = ""
            lbl_search_item_5.Text = ""
            btn_search_item_1.Enabled = False
            btn_search_item_2.Enabled = False
            btn_search_item_3.Enabled = False
            btn_search_item_4.Enabled = False
            btn_search_item_5.Enabled = False
            btn_delete_search_item_1.Enabled = False
            btn_delete_search_item_2.Enabled = False
            btn_delete_search_item_3.Enabled = False
            btn_delete_search_item_4.Enabled = False
            btn_delete_search_item_5.Enabled = False

            ' grp_search_2 is looked up by name among the form's top-level controls. The slot
            ' labels and buttons are then found inside that group by name.
            Dim grp_search_2 As Control = Me.Controls("grp_search_2")
            Dim dsSearchResult As DataSet = mdl_CunstomerSQL.get_search_condition(mdl_Common.LOGIN_ID)

            If dsSearchResult.Tables(0).Rows.Count > 0 Then

                ' The loop counts from 1 and reads row i - 1. Each row's SEARCH_NO, not its
                ' position, picks the slot. For example, a single row with SEARCH_NO 3 and
                ' SEARCH_NAME "Tokyo" sets lbl_search_item_3 and enables btn_search_item_3 and
                ' btn_delete_search_item_3, while slots 1, 2, 4 and 5 stay blank.
                For i As Integer = 1 To dsSearchResult.Tables(0).Rows.Count
                    Dim lbl_search_item As Control = grp_search_2.Controls("lbl_search_item_" & dsSearchResult.Tables(0).Rows(i - 1).Item("SEARCH_NO"))
                    lbl_search_item.Text = dsSearchResult.Tables(0).Rows(i - 1).Item("SEARCH_NAME")
                    grp_search_2.Controls("btn_search_item_" & dsSearchResult.Tables(0).Rows(i - 1).Item("SEARCH_NO")).Enabled = True
                    grp_search_2.Controls("btn_delete_search_item_" & dsSearchResult.Tables(0).Rows(i - 1).Item("SEARCH_NO")).Enabled = True
                Next
            End If
        Catch ex As Exception
            ' Refresh failures are handled like the click handlers: the error is logged, error
            ' 90001 is shown and the application ends.
            Dim log As New clsLog
            log.outErrLog(ex.Message + vbCrLf + ex.StackTrace)
            'エラーメッセージを画面に表示する。
            mdl_Err.ErrMsgDialog_2(mdl_Common.getErrMsg("90001", ex))

            End
        End Try
    End Sub

End Class
