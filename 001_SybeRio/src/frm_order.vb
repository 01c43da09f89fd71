''' <summary>
''' Shows one business deal, keyed by select_business_cd, and lets the user edit its inquiry,
''' estimate, order, appliance and trader records. Load fills the person combos, the year list, the
''' estimate and order labels, the memo flag and both grids from database queries. Each registration
''' or edit button opens a child dialog and continues only when that dialog returns OK. It then
''' begins a transaction on a new clsSQLEX, calls one insert or update, commits when exactly one row
''' was affected and rolls back otherwise, and refreshes the matching labels or grid. btn_regist
''' saves the inquiry and status and closes the form. Every exception is logged, reported with
''' message code 90001, and ends the application through End.
''' </summary>
Public Class frm_order

    ''' <summary>
    ''' Key of the deal this form works on. The caller must set it before the form is shown, because
    ''' Load and every handler read it to query and write records. It is also handed on to each
    ''' child dialog so that they open the same deal.
    ''' </summary>
    Public select_business_cd As String

    ''' <summary>
    ''' 見積情報登録ボタンクリックイベント<br/>
    ''' </summary>
    ''' <remarks>
    ''' <para>未登録の場合：新規登録<br/></para>
    ''' <para>登録済みの場合：登録内容を更新<br/></para>
    ''' </remarks>
    Private Sub btn_estimate_Click(sender As System.Object, e As System.EventArgs) Handles btn_estimate.Click

        ' The child dialog is disposed only on the normal path. If an exception is thrown, the
        ' Catch ends the application before the Dispose call is reached.
        Try

            ' 見積情報入力フォームの表示
            Dim frm_estimate As New frm_estimate

            ' パラメータ設定
            frm_estimate.select_business_cd = select_business_cd

            ' 見積情報入力フォーム表示
            If frm_estimate.ShowDialog() = Windows.Forms.DialogResult.OK Then

                ' 入力された見積情報の登録を行います。
                Dim sqlex As clsSQLEX
                Dim ds As DataSet
                Dim result As Integer

                ' A new clsSQLEX is created for each save, so each click runs in its own
                ' transaction.
                sqlex = New clsSQLEX
                sqlex.BeginTransaction()
                ' The existence check goes through mdl_businessSQL without sqlex, so it is not
                ' tied to the transaction object just begun.
                ds = mdl_businessSQL.selectEstimate(select_business_cd)
                ' Exactly one stored estimate leads to an update. Zero rows, and also more than
                ' one, fall to the insert branch.
                If ds.Tables(0).Rows.Count = 1 Then
                    ' 登録済みの見積情報を更新します。
                    result = mdl_businessSQL.updateEstimate( _
                                    sqlex, _
                                    select_business_cd, _
                                    frm_estimate.txt_construction_name.Text, _
                                    frm_estimate.estimate_date, _
                                    frm_estimate.estimator_cd, _
                                    frm_estimate.estimator, _
                                    frm_estimate.order_expected_date, _
                                    frm_estimate.completion_expected_date, _
                                    frm_estimate.estimate_money, _
                                    frm_estimate.cost, _
                                    frm_estimate.gross_margin, _
                                    frm_estimate.gross_margin_rate, _
                                    frm_estimate.memo)
                Else
                    ' 見積情報の登録処理を行います。
                    result = mdl_businessSQL.insertEstimate( _
                                sqlex, _
                                select_business_cd, _
                                frm_estimate.txt_construction_name.Text, _
                                frm_estimate.estimate_date, _
                                frm_estimate.estimator_cd, _
                                frm_estimate.estimator, _
                                frm_estimate.order_expected_date, _
                                frm_estimate.completion_expected_date, _
                                frm_estimate.estimate_money, _
                                frm_estimate.cost, _
                                frm_estimate.gross_margin, _
                                frm_estimate.gross_margin_rate, _
                                frm_estimate.memo)
                End If
                ' Both updateEstimate and insertEstimate return an affected-row count, and only a
                ' count of exactly 1 is accepted. For example, an update that matched no row
                ' returns 0, so the transaction is rolled back and the labels keep their old
                ' values.
                If result <> 1 Then
                    ' 更新件数が1件以外の場合はロールバックする
                    sqlex.RollbackTransaction()
                Else
                    ' The labels are refreshed from the dialog only after the commit, so the
                    ' screen never shows values that were rolled back.
                    sqlex.CommitTransaction()
                    ' 新しい情報をラベルに反映する。
                    lbl_construction_name.Text = frm_estimate.txt_construction_name.Text
                    lbl_estimator.Text = frm_estimate.estimator
                    lbl_estimate_date.Text = frm_estimate.estimate_date
                    ' Money values go through formatMoney, the same helper Load uses, so the
                    ' labels look the same after a save as after a reload.
                    lbl_estimate_money.Text = mdl_Common.formatMoney(frm_estimate.estimate_money)
                    lbl_estimate_cost.Text = mdl_Common.formatMoney(frm_estimate.cost)
                    lbl_estimate_gross_margin.Text = mdl_Common.formatMoney(frm_estimate.gross_margin)
                    ' An empty rate clears the label. Otherwise the text is parsed with CDbl and
                    ' shown to one decimal place: "23.456" becomes "23.5%" and "5" becomes "5.0%".
                    ' Non-numeric text makes CDbl throw, and the Catch then logs the error and
                    ' exits.
                    If frm_estimate.gross_margin_rate = "" Then
                        lbl_estimate_gross_margin_rate.Text = ""
                    Else
                        Dim rate As Double = 0
                        rate = CDbl(frm_estimate.gross_margin_rate)
                        lbl_estimate_gross_margin_rate.Text = rate.ToString("#0.0") + "%"
                    End If
                    lbl_order_expected_date.Text = frm_estimate.order_expected_date
                    lbl_completion_expected_date.Text = frm_estimate.completion_expected_date
                    ' The memo lands in an editable text box, but no handler in this form reads
                    ' txt_estimate_memo back. It is saved only through the estimate dialog.
                    txt_estimate_memo.Text = frm_estimate.memo
                End If

            End If
            ' This runs whether the dialog returned OK or not, because closing a form shown with
            ' ShowDialog does not dispose it.
            frm_estimate.Dispose()

        Catch ex As Exception
            ' This is the common error path used by every handler. The message and stack trace are
            ' written to the log, message 90001 is shown with the exception, and End then
            ' terminates the whole application, so no later code in the handler runs.
            Dim log As New clsLog
            log.outErrLog(ex.Message & vbCrLf & ex.StackTrace)
            ErrMsgDialog_2(getErrMsg("90001", ex))
            End
        End Try
    End Sub

    ''' <summary>
    ''' 受注情報登録ボタンクリックイベント<br/>
    ''' </summary>
    ''' <remarks>
    ''' <para>未登録の場合：新規登録<br/></para>
    ''' <para>登録済みの場合：登録内容を更新<br/></para>
    ''' </remarks>
    Private Sub btn_order_Click(sender As System.Object, e As System.EventArgs) Handles btn_order.Click

        ' Unlike the estimate handler, this one runs the existence check before the transaction
        ' begins.
        Try

            ' 情報入力フォームの表示
            Dim frm_order As New frm_order_info

            ' パラメータ設定
            frm_order.select_business_cd = select_business_cd


            ' フォーム表示
            If frm_order.ShowDialog() = Windows.Forms.DialogResult.OK Then

                ' 入力された情報の登録を行います
                Dim sqlex As clsSQLEX
                Dim ds As DataSet
                Dim result As Integer

                ' 受注情報のデータ存在確認
                ds = mdl_businessSQL.selectOrderFromCd(select_business_cd)

                ' トランザクション情報セット
                sqlex = New clsSQLEX
                sqlex.BeginTransaction()

                ' One stored order row leads to an update and zero rows lead to an insert. With
                ' two or more rows neither branch runs, result keeps its default of 0, and the
                ' empty transaction is rolled back below.
                If ds.Tables(0).Rows.Count = 1 Then
                    ' 更新処理
                    result = mdl_businessSQL.updateOrder( _
                                    sqlex, _
                                    select_business_cd, _
                                    frm_order.order_date, _
                                    frm_order.construction_date, _
                                    frm_order.completion_date, _
                                    frm_order.receipt_date_1, _
                                    frm_order.receipt_date_2, _
                                    frm_order.receipt_date_3, _
                                    frm_order.receipt_date_4, _
                                    frm_order.receipt_date_5, _
                                    frm_order.txt_receipt_money_1.Text, _
                                    frm_order.txt_receipt_money_2.Text, _
                                    frm_order.txt_receipt_money_3.Text, _
                                    frm_order.txt_receipt_money_4.Text, _
                                    frm_order.txt_receipt_money_5.Text, _
                                    frm_order.txt_order_money.Text, _
                                    frm_order.txt_cost.Text, _
                                    frm_order.gross_margin, _
                                    frm_order.gross_margin_rate, _
                                    frm_order.txt_memo.Text)
                ElseIf ds.Tables(0).Rows.Count = 0 Then
                    ' 登録処理
                    result = mdl_businessSQL.insertOrder( _
                                sqlex, _
                                select_business_cd, _
                                frm_order.order_date, _
                                frm_order.construction_date, _
                                frm_order.completion_date, _
                                frm_order.receipt_date_1, _
                                frm_order.receipt_date_2, _
                                frm_order.receipt_date_3, _
                                frm_order.receipt_date_4, _
                                frm_order.receipt_date_5, _
                                frm_order.txt_receipt_money_1.Text, _
                                frm_order.txt_receipt_money_2.Text, _
                                frm_order.txt_receipt_money_3.Text, _
                                frm_order.txt_receipt_money_4.Text, _
                                frm_order.txt_receipt_money_5.Text, _
                                frm_order.txt_order_money.Text, _
                                frm_order.txt_cost.Text, _
                                frm_order.gross_margin, _
                                frm_order.gross_margin_rate, _
                                frm_order.txt_memo.Text)
                End If
                ' Only a count of exactly 1 commits, and the display is refreshed only after that
                ' commit.
                If result <> 1 Then
                    ' 更新件数が1件以外の場合はロールバックする
                    sqlex.RollbackTransaction()
                Else
                    sqlex.CommitTransaction()
                    ' 入力された情報を表示
                    lbl_order_date.Text = frm_order.order_date
                    lbl_construction_date.Text = frm_order.construction_date
                    lbl_order_expected_completion_date.Text = frm_order.completion_date
                    lbl_order_expected_receipt_date_1.Text = frm_order.receipt_date_1
                    lbl_order_expected_receipt_date_2.Text = frm_order.receipt_date_2
                    lbl_order_expected_receipt_date_3.Text = frm_order.receipt_date_3
                    lbl_order_expected_receipt_date_4.Text = frm_order.receipt_date_4
                    lbl_order_expected_receipt_date_5.Text = frm_order.receipt_date_5
                    ' Each money label first receives the raw text-box text and is then
                    ' reformatted in place through formatMoney. This matches the two-step pattern
                    ' Load uses for database values.
                    lbl_receipt_money_1.Text = frm_order.txt_receipt_money_1.Text
                    lbl_receipt_money_1.Text = mdl_Common.formatMoney(lbl_receipt_money_1.Text)
                    lbl_receipt_money_2.Text = frm_order.txt_receipt_money_2.Text
                    lbl_receipt_money_2.Text = mdl_Common.formatMoney(lbl_receipt_money_2.Text)
                    lbl_receipt_money_3.Text = frm_order.txt_receipt_money_3.Text
                    lbl_receipt_money_3.Text = mdl_Common.formatMoney(lbl_receipt_money_3.Text)
                    lbl_receipt_money_4.Text = frm_order.txt_receipt_money_4.Text
                    lbl_receipt_money_4.Text = mdl_Common.formatMoney(lbl_receipt_money_4.Text)
                    lbl_receipt_money_5.Text = frm_order.txt_receipt_money_5.Text
                    lbl_receipt_money_5.Text = mdl_Common.formatMoney(lbl_receipt_money_5.Text)
                    lbl_last_order_money.Text = frm_order.txt_order_money.Text
                    lbl_last_order_money.Text = mdl_Common.formatMoney(lbl_last_order_money.Text)
                    lbl_order_cost.Text = frm_order.txt_cost.Text
                    lbl_order_cost.Text = mdl_Common.formatMoney(lbl_order_cost.Text)
                    ' The gross margin shown here is read from the dialog's txt_gross_margin_money
                    ' text box. The value saved above comes from its gross_margin property.
                    lbl_order_gross_margin_money.Text = frm_order.txt_gross_margin_money.Text
                    lbl_order_gross_margin_money.Text = mdl_Common.formatMoney(lbl_order_gross_margin_money.Text)
                    ' The emptiness test reads gross_margin_rate, but the number displayed is
                    ' parsed from txt_gross_margin_rate.Text with CDbl. It is then formatted with
                    ' "#0.0" plus "%", so "12.34" gives "12.3%".
                    If frm_order.gross_margin_rate = "" Then
                        lbl_order_gross_margin_rate.Text = ""
                    Else
                        Dim rate As Double = 0
                        rate = CDbl(frm_order.txt_gross_margin_rate.Text)
                        lbl_order_gross_margin_rate.Text = rate.ToString("#0.0") + "%"
                    End If

                    ' The memo box is overwritten with the memo just saved for the order.
                    txt_order_memo.Text = frm_order.txt_memo.Text
                End If

            End If
            ' The dialog is disposed on both the OK path and the cancel path.
            frm_order.Dispose()

        Catch ex As Exception
            Dim log As New clsLog
            log.outErrLog(ex.Message & vbCrLf & ex.StackTrace)
            ErrMsgDialog_2(getErrMsg("90001", ex))
            End
        End Try
    End Sub

    ''' <summary>
    ''' 閉じるボタンクリックイベント<br/>
    ''' </summary>
    ''' <remarks>
    ''' <para>ウィンドウを閉じます。<br/></para>
    ''' </remarks>
    Private Sub btn_cancel_Click( _
    ByVal sender As System.Object, _
    ByVal e As System.EventArgs) _
    Handles btn_cancel.Click

        ' Setting Cancel tells the caller that this close registered nothing, and Close then ends
        ' the modal loop.
        Me.DialogResult = DialogResult.Cancel

        'ウィンドウを閉じる
        Me.Close()

    End Sub

    ''' <summary>
    ''' Each block reads its own data by select_business_cd. A missing inquiry, estimate or order
    ''' therefore leaves only its own controls untouched, while the rest of the screen still fills.
    ''' </summary>
    Private Sub frm_order_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            Dim ds_inquiry As DataSet
            Dim ds_estimate As DataSet
            Dim ds_order As DataSet

            ' コンボボックスデータセット
            cmb_receptionist.DataSource = getPersonList.Tables(0)
            ' DataSource is assigned before DisplayMember and ValueMember. The combo then shows
            ' the NAME column and SelectedValue yields PERSON_CD, which btn_regist passes to
            ' updateInquiry.
            cmb_receptionist.DisplayMember = "NAME"
            cmb_receptionist.ValueMember = "PERSON_CD"
            ' Each combo is bound to the table from its own getPersonList call. Two combos bound
            ' to the same DataTable on one form would share a CurrencyManager, so selecting in one
            ' would change the other.
            cmb_salesman.DataSource = getPersonList.Tables(0)
            cmb_salesman.DisplayMember = "NAME"
            cmb_salesman.ValueMember = "PERSON_CD"

            ' 受付日コンボボックスデータセット
            cmb_accepted_year.Items.Clear()
            ' Years are listed newest first, from the current year plus ADD_YEAR down to
            ' START_YEAR. If that upper bound is below START_YEAR, the loop adds nothing.
            For i As Integer = Now.Year + ADD_YEAR To START_YEAR Step -1
                cmb_accepted_year.Items.Add(i)
            Next

            ' The status combo starts on 受注, so btn_regist saves that status unless the user picks
            ' another.
            cmb_status.Text = "受注"

            ' 引合情報の取得
            ds_inquiry = mdl_CunstomerSQL.selectBusiness(select_business_cd)

            ' 引合情報の存在チェック
            If Not ds_inquiry Is Nothing Then
                ' The inquiry fields are filled only when exactly one inquiry row comes back. A
                ' Nothing dataset, no row or several rows leave both combos on the full person
                ' list from above.
                If ds_inquiry.Tables(0).Rows.Count = 1 Then
                    ' 引合情報が取得できた場合は情報をセットする
                    cmb_receptionist.DataSource = mdl_GetMasterData.getPersonListAddCd(convertDBNull_int(ds_inquiry.Tables(0).Rows(0)("RECEPTIONIST_CD"))).Tables(0)
                    ' 最新の状態に更新する
                    cmb_receptionist.DisplayMember = "NAME"
                    ' The binding members are set again after each DataSource change, and Text
                    ' then selects the item whose NAME matches the stored name. If no item has
                    ' that name, the selection does not match it.
                    cmb_receptionist.ValueMember = "PERSON_CD"
                    ' 受付担当者
                    cmb_receptionist.Text = convertDBNull(ds_inquiry.Tables(0).Rows(0)("RECEPTIONIST_NAME"))
                    cmb_salesman.DataSource = mdl_GetMasterData.getPersonListAddCd(convertDBNull_int(ds_inquiry.Tables(0).Rows(0)("SALESMAN_CD"))).Tables(0)
                    ' 最新の状態に更新する
                    cmb_salesman.DisplayMember = "NAME"
                    ' The salesman is matched the same way. splitDate then receives the stored
                    ' receptionist date and the three accepted-date combo Text properties; if
                    ' those parameters are ByRef, Visual Basic copies the results back into the
                    ' properties.
                    cmb_salesman.ValueMember = "PERSON_CD"
                    ' 営業担当者をセット
                    cmb_salesman.Text = convertDBNull(ds_inquiry.Tables(0).Rows(0)("SALESMAN_NAME"))
                    ' 受付日
                    splitDate(convertDBNull(ds_inquiry.Tables(0).Rows(0)("RECEPTIONIST_DATE")), cmb_accepted_year.Text, cmb_accepted_month.Text, cmb_accepted_day.Text)
                End If
            End If

            ' 見積情報の取得
            ds_estimate = mdl_businessSQL.selectEstimate(select_business_cd)
            ' 見積情報の存在チェック
            If ds_estimate.Tables(0).Rows.Count = 1 Then
                ' 見積情報が取得できた場合は各見積情報をセットする
                lbl_construction_name.Text = convertDBNull(ds_estimate.Tables(0).Rows(0)("CONSTRUCTION_NAME"))
                ' Every column is read through convertDBNull before it is assigned to a Text
                ' property.
                lbl_estimator.Text = convertDBNull(ds_estimate.Tables(0).Rows(0)("ESTIMATOR"))
                lbl_estimate_date.Text = convertDBNull(ds_estimate.Tables(0).Rows(0)("ESTIMATE_DATE"))
                lbl_order_expected_date.Text = convertDBNull(ds_estimate.Tables(0).Rows(0)("ORDER_EXPECTED_DATE"))
                lbl_completion_expected_date.Text = convertDBNull(ds_estimate.Tables(0).Rows(0)("COMPLETION_EXPECTED_DATE"))
                ' Money columns are written raw and then rewritten through formatMoney, the same
                ' pair of steps the save handlers use.
                lbl_estimate_money.Text = convertDBNull(ds_estimate.Tables(0).Rows(0)("ESTIMATE_MONEY"))
                lbl_estimate_money.Text = mdl_Common.formatMoney(lbl_estimate_money.Text)
                lbl_estimate_cost.Text = convertDBNull(ds_estimate.Tables(0).Rows(0)("COST"))
                lbl_estimate_cost.Text = mdl_Common.formatMoney(lbl_estimate_cost.Text)
                lbl_estimate_gross_margin.Text = convertDBNull(ds_estimate.Tables(0).Rows(0)("GROSS_MARGIN"))
                lbl_estimate_gross_margin.Text = mdl_Common.formatMoney(lbl_estimate_gross_margin.Text)

                Dim rate As Double = 0
                ' The estimate rate is formatted the same way as on the save path, "#0.0" plus
                ' "%", so a stored 30 shows as "30.0%". An empty value leaves the label blank.
                If convertDBNull(ds_estimate.Tables(0).Rows(0)("GROSS_MARGIN_RATE")) <> "" Then
                    rate = CDbl(convertDBNull(ds_estimate.Tables(0).Rows(0)("GROSS_MARGIN_RATE")))
                    lbl_estimate_gross_margin_rate.Text = rate.ToString("#0.0") + "%"
                Else
                    lbl_estimate_gross_margin_rate.Text = ""
                End If
                txt_estimate_memo.Text = convertDBNull(ds_estimate.Tables(0).Rows(0)("MEMO"))
            End If

            ' 受注情報の取得
            ds_order = mdl_businessSQL.selectOrderFromCd(select_business_cd)
            ' 受注情報の存在チェック
            If ds_order.Tables(0).Rows.Count = 1 Then
                ' 受注情報が取得できた場合は各受注情報をセットする
                lbl_order_date.Text = convertDBNull(ds_order.Tables(0).Rows(0)("ORDER_DATE"))
                lbl_construction_date.Text = convertDBNull(ds_order.Tables(0).Rows(0)("CONSTRUCTION_DATE"))
                lbl_order_expected_completion_date.Text = convertDBNull(ds_order.Tables(0).Rows(0)("EXPECTED_COMPLETION_DATE"))
                lbl_order_expected_receipt_date_1.Text = convertDBNull(ds_order.Tables(0).Rows(0)("EXPECTED_RECEIPT_DATE_1"))
                lbl_order_expected_receipt_date_2.Text = convertDBNull(ds_order.Tables(0).Rows(0)("EXPECTED_RECEIPT_DATE_2"))
                lbl_order_expected_receipt_date_3.Text = convertDBNull(ds_order.Tables(0).Rows(0)("EXPECTED_RECEIPT_DATE_3"))
                lbl_order_expected_receipt_date_4.Text = convertDBNull(ds_order.Tables(0).Rows(0)("EXPECTED_RECEIPT_DATE_4"))
                lbl_order_expected_receipt_date_5.Text = convertDBNull(ds_order.Tables(0).Rows(0)("EXPECTED_RECEIPT_DATE_5"))
                lbl_receipt_money_1.Text = convertDBNull(ds_order.Tables(0).Rows(0)("RECEIPT_MONEY_1"))
                lbl_receipt_money_1.Text = mdl_Common.formatMoney(lbl_receipt_money_1.Text)
                lbl_receipt_money_2.Text = convertDBNull(ds_order.Tables(0).Rows(0)("RECEIPT_MONEY_2"))
                lbl_receipt_money_2.Text = mdl_Common.formatMoney(lbl_receipt_money_2.Text)
                lbl_receipt_money_3.Text = convertDBNull(ds_order.Tables(0).Rows(0)("RECEIPT_MONEY_3"))
                lbl_receipt_money_3.Text = mdl_Common.formatMoney(lbl_receipt_money_3.Text)
                lbl_receipt_money_4.Text = convertDBNull(ds_order.Tables(0).Rows(0)("RECEIPT_MONEY_4"))
                lbl_receipt_money_4.Text = mdl_Common.formatMoney(lbl_receipt_money_4.Text)
                lbl_receipt_money_5.Text = convertDBNull(ds_order.Tables(0).Rows(0)("RECEIPT_MONEY_5"))
                lbl_receipt_money_5.Text = mdl_Common.formatMoney(lbl_receipt_money_5.Text)
                lbl_last_order_money.Text = convertDBNull(ds_order.Tables(0).Rows(0)("LAST_ORDER_MONEY"))
                lbl_last_order_money.Text = mdl_Common.formatMoney(lbl_last_order_money.Text)
                lbl_order_cost.Text = convertDBNull(ds_order.Tables(0).Rows(0)("COST"))
                lbl_order_cost.Text = mdl_Common.formatMoney(lbl_order_cost.Text)
                lbl_order_gross_margin_money.Text = convertDBNull(ds_order.Tables(0).Rows(0)("GROSS_MARGIN_MONEY"))
                lbl_order_gross_margin_money.Text = mdl_Common.formatMoney(lbl_order_gross_margin_money.Text)
                ' The order rate is shown as stored, with "%" appended and no "#0.0" formatting.
                ' So "12.34" reads "12.34%" here but "12.3%" after btn_order saves it, and an
                ' empty column shows just "%".
                lbl_order_gross_margin_rate.Text = convertDBNull(ds_order.Tables(0).Rows(0)("GROSS_MARGIN_RATE")) & "%"
                txt_order_memo.Text = convertDBNull(ds_order.Tables(0).Rows(0)("MEMO"))
            End If

            'メモ情報件数確認
            If mdl_businessSQL.selectMemoCount(select_business_cd) > 0 Then
                ' The memo indicator shows when at least one memo exists. btn_memo repeats this
                ' check after its dialog closes.
                lbl_memo_on.Visible = True
            Else
                lbl_memo_on.Visible = False
            End If

            ' 器具一覧
            Dim ds_appliance As DataSet
            ds_appliance = mdl_CunstomerSQL.selectApplianceList(select_business_cd)
            ' With AutoGenerateColumns off, the grid keeps its predefined columns. The click
            ' handler finds those columns by name, such as col_appliance_edit and
            ' col_appliance_del.
            dg_appliance.AutoGenerateColumns = False
            dg_appliance.DataSource = ds_appliance.Tables(0)

            ' 協力業者一覧
            Dim ds_trader As DataSet
            ds_trader = mdl_CunstomerSQL.selectTraderList(select_business_cd)
            ' The trader grid is bound the same way, keeping the named columns that
            ' dg_trader_CellContentClick relies on.
            dg_trader.AutoGenerateColumns = False
            dg_trader.DataSource = ds_trader.Tables(0)

        Catch ex As Exception
            Dim log As New clsLog
            log.outErrLog(ex.Message & vbCrLf & ex.StackTrace)
            ErrMsgDialog_2(getErrMsg("90001", ex))
            End
        End Try

    End Sub

    ''' <summary>
    ''' Validates the inquiry inputs, saves the receptionist, salesman, accepted date and status
    ''' through updateInquiry, runs the follow-up for the chosen status, and closes the form.
    ''' </summary>
    Private Sub btn_regist_Click( _
ByVal sender As System.Object, _
ByVal e As System.EventArgs _
) Handles btn_regist.Click

        Try
            ' Each failing check replaces err rather than adding to it, so only the last failure
            ' is reported. For example, with both combos and the date empty, the user sees only
            ' the missing-date message.
            Dim err As String = ""

            '入力チェック
            '受付担当者
            If cmb_receptionist.Text = "" Then
                err = "受付担当者を選択してください。" & vbCrLf
            End If
            '営業担当者
            If cmb_salesman.Text = "" Then
                err = "営業担当者を選択してください。" & vbCrLf
            End If

            '受付日付空白チェック
            If cmb_accepted_year.Text = "" Or cmb_accepted_month.Text = "" Or cmb_accepted_day.Text = "" Then
                ' The date is checked for existence only when all three parts are filled, and
                ' checkDate must return 0 for it to pass.
                err = "受付日が入力されていません。"
            Else
                '受付日存在する日付チェック
                If mdl_Common.checkDate(cmb_accepted_year.Text, cmb_accepted_month.Text, cmb_accepted_day.Text) <> 0 Then
                    err = "受付日が正しくありません。"
                End If
            End If

            ' Any message stops the save and keeps the form open, so nothing is written.
            If err <> "" Then
                ErrMsgDialog(err)
            Else
                Dim sqlex As New clsSQLEX
                Dim result As Integer
                ' getStatusCode turns the combo text into the code that is stored and compared
                ' with STATUS_NEGOTIATIONS and STATUS_DELIVERY below.
                Dim status_cd As String

                'ステータスコードを数字に変換
                status_cd = mdl_Common.getStatusCode(cmb_status.Text)

                '引合情報登録
                sqlex.BeginTransaction()
                ' SelectedValue supplies the PERSON_CD bound in Load. The date is joined as
                ' year/month/day exactly as typed, so a month of 5 and a day of 7 give year/5/7,
                ' with no zero padding.
                result = mdl_businessSQL.updateInquiry(sqlex, select_business_cd, _
                                                              cmb_receptionist.SelectedValue, _
                                                              cmb_salesman.SelectedValue, _
                                                              cmb_accepted_year.Text & "/" & cmb_accepted_month.Text & "/" & cmb_accepted_day.Text, _
                                                              status_cd)


                ' Only an inquiry update that affected exactly one row continues. Otherwise the
                ' transaction is rolled back and the form still closes.
                If result = 1 Then
                    ' Code 1 removes the order, appliance and trader data for this deal. Code 3
                    ' opens the delivery dialog. Any other code only saves the inquiry.
                    ' For code 1 the inquiry and the order are committed only after the appliance and
                    ' trader deletes, so a delete that throws leaves them uncommitted.
                    If status_cd = STATUS_NEGOTIATIONS Then result = mdl_businessSQL.deleteOrder(sqlex, select_business_cd)
                    ' For any status other than the negotiation code, the inquiry is committed
                    ' here, so it is already committed while frm_delivery is open.
                    If status_cd <> STATUS_NEGOTIATIONS Then sqlex.CommitTransaction()
                    'ステータスが折衝中の場合
                    If status_cd = STATUS_NEGOTIATIONS Then
                        '受注情報（上でトランザクション内に削除済み）、器具情報、協力業者情報を削除する
                        mdl_CunstomerSQL.deleteAppliance(select_business_cd, "")
                        mdl_CunstomerSQL.deleteTrader(select_business_cd, "")
                        sqlex.CommitTransaction()
                    ElseIf status_cd = STATUS_DELIVERY Then
                        'ステータスコンボボックスが引渡しならば引渡し情報入力フォームが表示される。
                        Dim frm As New frm_delivery
                        frm.select_business_cd = select_business_cd
                        ' The delivery dialog's return value is not checked, and this form reports
                        ' OK either way.
                        frm.ShowDialog()
                    End If

                    ' OK is set only on the success path, so a caller can tell whether the inquiry
                    ' was saved. The rollback path closes with no result assigned.
                    Me.DialogResult = DialogResult.OK
                Else
                    sqlex.RollbackTransaction()
                End If

                ' Close runs after both the commit and the rollback path, so a failed update still
                ' dismisses the form.
                Me.Close()
            End If

        Catch ex As Exception
            Dim log As New clsLog
            log.outErrLog(ex.Message & vbCrLf & ex.StackTrace)
            ErrMsgDialog_2(getErrMsg("90001", ex))
            End
        End Try
    End Sub

    ''' <summary>
    ''' 商談メモ登録・表示ボタンクリックイベント<br/>
    ''' </summary>
    Private Sub btn_memo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_memo.Click
        Try
            Dim frm_inquiry_memo As New frm_inquiry_memo

            ' パラメータ設定
            frm_inquiry_memo.select_business_cd = select_business_cd
            ' window_enable is passed as True before the dialog opens; its handling lives in
            ' frm_inquiry_memo.
            frm_inquiry_memo.window_enable = True

            ' 情報表示
            frm_inquiry_memo.ShowDialog()
            ' The memo count is queried again after the dialog closes, so lbl_memo_on reflects any
            ' memo added or removed there.
            frm_inquiry_memo.Dispose()
            'メモ情報件数確認
            If mdl_businessSQL.selectMemoCount(select_business_cd) > 0 Then
                lbl_memo_on.Visible = True
            Else
                lbl_memo_on.Visible = False
            End If

        Catch ex As Exception
            Dim log As New clsLog
            log.outErrLog(ex.Message & vbCrLf & ex.StackTrace)
            ErrMsgDialog_2(getErrMsg("90001", ex))
            End
        End Try
    End Sub

    ''' <summary>
    ''' 引合情報確認ボタンを<br/>
    ''' </summary>
    ''' <remarks>
    ''' <para>押して中止または終了ボタンを押した場合、<br/></para>
    ''' <para>確認画面を閉じます。<br/></para>
    ''' </remarks>
    Private Sub btn_inquiry_view_Click( _
    ByVal sender As System.Object, _
    ByVal e As System.EventArgs) _
    Handles btn_inquiry_view.Click
        Try
            ' Opens the inquiry view for the same deal. Whatever the dialog returns, this form
            ' changes nothing and only disposes it.
            Dim frm_inquiry_view As New frm_inquiry_view
            'パラメータを設定
            frm_inquiry_view.select_business_cd = select_business_cd

            '引合情報確認画面を呼び出  
            If frm_inquiry_view.ShowDialog() = Windows.Forms.DialogResult.OK Then

            End If
            frm_inquiry_view.Dispose()

        Catch ex As Exception
            Dim log As New clsLog
            log.outErrLog(ex.Message & vbCrLf & ex.StackTrace)
            ErrMsgDialog_2(getErrMsg("90001", ex))
            End
        End Try

    End Sub

    ''' <summary>
    ''' 器具情報登録ボタンクリックイベント<br/>
    ''' </summary>
    Private Sub btn_appliance_new_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_appliance_new.Click
        ' Adds one appliance. The dialog collects the fields, and this handler performs the insert
        ' inside its own transaction.
        Try
            '器具情報登録フォームの表示
            Dim frm_business_appliance As New frm_business_appliance

            ' パラメータ設定
            frm_business_appliance.select_business_cd = select_business_cd

            '器具情報フォーム表示
            If frm_business_appliance.ShowDialog() = Windows.Forms.DialogResult.OK Then

                '入力された器具情報の登録を行います
                Dim sqlex As clsSQLEX
                Dim result As Integer

                sqlex = New clsSQLEX
                sqlex.BeginTransaction()

                ' The values are read straight from the dialog's controls after it has closed,
                ' which works because the dialog object is still alive.
                result = mdl_CunstomerSQL.insertAppliance( _
                            sqlex, _
                            select_business_cd, _
                            frm_business_appliance.cmb_part.Text, _
                            frm_business_appliance.cmb_appliance.Text, _
                            frm_business_appliance.cmb_maker.Text, _
                            frm_business_appliance.cmb_article_num.Text, _
                            frm_business_appliance.txt_color.Text, _
                            frm_business_appliance.txt_memo.Text, _
                            frm_business_appliance.cmb_product_name.Text)

                ' On success the grid is rebound to a fresh query for select_business_cd. On
                ' failure the grid is left as it was.
                If result <> 1 Then
                    ' 更新件数が1件以外の場合はロールバックする
                    sqlex.RollbackTransaction()
                Else
                    sqlex.CommitTransaction()
                    '器具一覧表示を更新する
                    refresh_appliance(mdl_CunstomerSQL.selectApplianceList(select_business_cd))
                End If

            End If

        Catch ex As Exception
            Dim log As New clsLog
            log.outErrLog(ex.Message & vbCrLf & ex.StackTrace)
            ErrMsgDialog_2(getErrMsg("90001", ex))
            End
        End Try
    End Sub

    ''' <summary>
    ''' 器具一覧表示更新<br/>
    ''' </summary>
    Public Sub refresh_appliance(ByVal ds_appliance As DataSet)
        ' This method is public, so other code can rebind the appliance grid with a dataset it
        ' queried. Only the first table of that dataset is used.
        Try
            dg_appliance.AutoGenerateColumns = False
            dg_appliance.DataSource = ds_appliance.Tables(0)

        Catch ex As Exception
            ' A failed rebind takes the same error path as everything else, so it also ends the
            ' application.
            Dim log As New clsLog
            log.outErrLog(ex.Message & vbCrLf & ex.StackTrace)
            ErrMsgDialog_2(getErrMsg("90001", ex))
            End
        End Try
    End Sub

    ''' <summary>
    ''' 器具一覧（編集・削除部分）クリックイベント<br/>
    ''' </summary>
    Private Sub dg_appliance_CellContentClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dg_appliance.CellContentClick
        Try
            ' Only clicks on the edit or delete column of a data row act. Header-row clicks arrive
            ' with RowIndex -1 and fail the >= 0 test.
            If dg_appliance.Columns(e.ColumnIndex).Name = "col_appliance_edit" And e.RowIndex >= 0 Then

                ' 編集の場合
                Dim frm_business_appliance As frm_business_appliance

                ' 器具情報連番
                Dim business_cd As String
                Dim sequence_num As String

                '器具情報フォーム
                frm_business_appliance = New frm_business_appliance

                ' The keys come from the clicked row's cells rather than from select_business_cd,
                ' so the dialog and the update target exactly that grid row.
                business_cd = dg_appliance.Rows(e.RowIndex).Cells("col_appliance_business_cd").Value
                sequence_num = dg_appliance.Rows(e.RowIndex).Cells("col_appliance_sequence_num").Value

                ' パラメータ設定
                frm_business_appliance.select_business_cd = business_cd
                frm_business_appliance.select_sequence_num = sequence_num

                '器具情報フォーム表示
                If frm_business_appliance.ShowDialog() = Windows.Forms.DialogResult.OK Then

                    '入力された器具情報の登録を行います
                    Dim sqlex As clsSQLEX
                    Dim result As Integer

                    sqlex = New clsSQLEX
                    sqlex.BeginTransaction()

                    ' updateAppliance receives both business_cd and sequence_num; together they
                    ' identify the row being edited.
                    result = mdl_CunstomerSQL.updateAppliance( _
                                sqlex, _
                                business_cd, _
                                sequence_num, _
                                frm_business_appliance.cmb_part.Text, _
                                frm_business_appliance.cmb_appliance.Text, _
                                frm_business_appliance.cmb_maker.Text, _
                                frm_business_appliance.cmb_article_num.Text, _
                                frm_business_appliance.txt_color.Text, _
                                frm_business_appliance.txt_memo.Text, _
                                frm_business_appliance.cmb_product_name.Text)

                    If result <> 1 Then
                        ' 更新件数が1件以外の場合はロールバックする
                        sqlex.RollbackTransaction()
                    Else
                        ' The list is reloaded with the row's business_cd. That is the same deal
                        ' as long as the grid was loaded for select_business_cd.
                        sqlex.CommitTransaction()
                        '器具一覧表示を更新する
                        refresh_appliance(mdl_CunstomerSQL.selectApplianceList(business_cd))
                    End If
                End If

            ElseIf dg_appliance.Columns(e.ColumnIndex).Name = "col_appliance_del" And e.RowIndex >= 0 Then

                ' 削除の場合

                ' 器具名
                Dim construction_name As String = convertDBNull(dg_appliance.Rows(e.RowIndex).Cells("col_appliance_name").Value)
                ' A blank appliance name falls back to the generic 器具情報, so the confirmation and
                ' completion messages still name something.
                If construction_name = "" Then
                    construction_name = "器具情報"
                End If
                ' Deletion happens only when the user answers OK in the confirmation box.
                If MsgBox(construction_name & "を削除します。よろしいですか？", MsgBoxStyle.OkCancel Or MsgBoxStyle.Critical Or MsgBoxStyle.Question, "器具情報削除確認") = MsgBoxResult.Ok Then
                    Dim business_cd As String
                    Dim sequence_num As String

                    ' The keys are read again from the row. deleteAppliance is called without a
                    ' clsSQLEX, so it runs outside any transaction object created in this form.
                    business_cd = Me.dg_appliance.Rows(e.RowIndex).Cells("col_appliance_business_cd").Value
                    sequence_num = Me.dg_appliance.Rows(e.RowIndex).Cells("col_appliance_sequence_num").Value

                    '器具情報を削除
                    deleteAppliance(business_cd, sequence_num)

                    ' The grid is rebound before the completion message, so the deleted row is
                    ' already gone when the message appears.
                    refresh_appliance(mdl_CunstomerSQL.selectApplianceList(business_cd))
                    MsgBox(construction_name & "を削除しました。", MsgBoxStyle.OkOnly Or MsgBoxStyle.Information, " 器具情報削除完了")
                End If
            End If

        Catch ex As Exception
            Dim log As New clsLog
            log.outErrLog(ex.Message & vbCrLf & ex.StackTrace)
            ErrMsgDialog_2(getErrMsg("90001", ex))
            End
        End Try
    End Sub

    ''' <summary>
    ''' 協力業者登録ボタンクリックイベント<br/>
    ''' </summary>
    Private Sub btn_cooperation_new_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_cooperation_new.Click
        ' Adds one cooperating trader, following the same dialog, transaction and refresh steps as
        ' the appliance add handler.
        Try
            '協力業者情報登録フォームの表示
            Dim frm_business_trader As New frm_business_trader

            frm_business_trader.select_business_cd = select_business_cd

            '協力業者情報入力フォーム表示
            If frm_business_trader.ShowDialog() = Windows.Forms.DialogResult.OK Then

                '入力された協力業者情報の登録を行います
                Dim sqlex As clsSQLEX
                Dim result As Integer

                sqlex = New clsSQLEX
                ' The phone number is stored as the three boxes joined with hyphens, so "aa",
                ' "bbb", "cccc" become "aa-bbb-cccc". Three empty boxes still give "--".
                sqlex.BeginTransaction()
                '協力業者情報の登録処理を行います
                '※受注後は工事名を入力しない
                result = mdl_CunstomerSQL.insertTrader( _
                            sqlex, _
                            select_business_cd, _
                            frm_business_trader.cmb_gyousyu.Text, _
                            frm_business_trader.cmb_trader.Text, _
                            frm_business_trader.txt_person.Text, _
                            frm_business_trader.txt_phone_top.Text + "-" + frm_business_trader.txt_phone_middle.Text + "-" + frm_business_trader.txt_phone_bottom.Text, _
                            frm_business_trader.txt_memo.Text, _
                            frm_business_trader.txt_order_money.Text)
                ' The add is accepted only when exactly one row was inserted.
                If result <> 1 Then
                    ' 更新件数が1件以外の場合はロールバックする
                    sqlex.RollbackTransaction()
                Else
                    ' After the commit the trader grid is rebuilt from a fresh query for this
                    ' deal.
                    sqlex.CommitTransaction()
                    '協力業者一覧表示を更新する
                    refresh_trader(mdl_CunstomerSQL.selectTraderList(select_business_cd))
                End If

            End If

        Catch ex As Exception
            Dim log As New clsLog
            log.outErrLog(ex.Message & vbCrLf & ex.StackTrace)
            ErrMsgDialog_2(getErrMsg("90001", ex))
            End
        End Try
    End Sub

    ''' <summary>
    ''' 協力業者一覧表示更新<br/>
    ''' </summary>
    Public Sub refresh_trader(ByVal ds_trader As DataSet)
        ' This method is public, like refresh_appliance, and binds only the first table of the
        ' supplied dataset.
        Try
            dg_trader.AutoGenerateColumns = False
            dg_trader.DataSource = ds_trader.Tables(0)

        Catch ex As Exception
            Dim log As New clsLog
            log.outErrLog(ex.Message & vbCrLf & ex.StackTrace)
            ErrMsgDialog_2(getErrMsg("90001", ex))
            End
        End Try
    End Sub

    ''' <summary>
    ''' 協力業者一覧（編集・削除部分）クリックイベント<br/>
    ''' </summary>
    Private Sub dg_trader_CellContentClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dg_trader.CellContentClick
        Try
            ' Edit and delete follow the appliance grid's pattern and respond only to named
            ' columns on data rows.
            If dg_trader.Columns(e.ColumnIndex).Name = "col_trader_edit" And e.RowIndex >= 0 Then

                ' 編集の場合
                Dim frm_business_trader As frm_business_trader

                ' 商談一覧連番
                Dim business_cd As String
                Dim sequence_num As String

                '協力業者情報フォーム
                frm_business_trader = New frm_business_trader

                ' The keys come from the clicked row, so the dialog opens and updates that
                ' specific trader entry.
                business_cd = dg_trader.Rows(e.RowIndex).Cells("col_trader_business_cd").Value
                sequence_num = dg_trader.Rows(e.RowIndex).Cells("col_trader_sequence_num").Value

                ' パラメータ設定
                frm_business_trader.select_business_cd = business_cd
                frm_business_trader.select_sequence_num = sequence_num

                '協力業者情報フォーム表示
                If frm_business_trader.ShowDialog() = Windows.Forms.DialogResult.OK Then

                    '入力された協力業者情報の登録を行います
                    Dim sqlex As clsSQLEX
                    Dim result As Integer
                    sqlex = New clsSQLEX
                    sqlex.BeginTransaction()
                    ' The update is keyed by both the row's business_cd and sequence_num. The
                    ' phone number is rebuilt from its three parts as in the add handler.
                    result = mdl_CunstomerSQL.updateTrader( _
                                sqlex, _
                                business_cd, _
                                sequence_num, _
                                frm_business_trader.cmb_gyousyu.Text, _
                                frm_business_trader.cmb_trader.Text, _
                                frm_business_trader.txt_person.Text, _
                                frm_business_trader.txt_phone_top.Text + "-" + frm_business_trader.txt_phone_middle.Text + "-" + frm_business_trader.txt_phone_bottom.Text, _
                                frm_business_trader.txt_memo.Text, _
                                frm_business_trader.txt_order_money.Text)
                    If result <> 1 Then
                        ' 更新件数が1件以外の場合はロールバックする
                        sqlex.RollbackTransaction()
                    Else
                        ' The list is reloaded with the row's business_cd after a successful
                        ' commit only.
                        sqlex.CommitTransaction()
                        '協力業者一覧表示を更新する
                        refresh_trader(mdl_CunstomerSQL.selectTraderList(business_cd))
                    End If
                End If

            ElseIf dg_trader.Columns(e.ColumnIndex).Name = "col_trader_del" And e.RowIndex >= 0 Then

                ' 削除の場合

                ' 施工業者名
                Dim subcontractor_name As String = convertDBNull(dg_trader.Rows(e.RowIndex).Cells("col_trader_subcontractor_name").Value)
                ' A blank trader name falls back to 協力業者情報 for the messages.
                If subcontractor_name = "" Then
                    subcontractor_name = "協力業者情報"
                End If
                If MsgBox(subcontractor_name & "を削除します。よろしいですか？", MsgBoxStyle.OkCancel Or MsgBoxStyle.Critical Or MsgBoxStyle.Question, "協力業者情報削除確認") = MsgBoxResult.Ok Then
                    Dim business_cd As String
                    Dim sequence_num As String

                    ' The keys are read from the row, and deleteTrader is called without a
                    ' clsSQLEX.
                    business_cd = Me.dg_trader.Rows(e.RowIndex).Cells("col_trader_business_cd").Value
                    sequence_num = Me.dg_trader.Rows(e.RowIndex).Cells("col_trader_sequence_num").Value

                    '協力業者情報を削除
                    deleteTrader(business_cd, sequence_num)

                    ' The grid is rebound before the completion message, so the removed entry has
                    ' already disappeared when the message appears.
                    refresh_trader(mdl_CunstomerSQL.selectTraderList(business_cd))
                    MsgBox(subcontractor_name & "を削除しました。", MsgBoxStyle.OkOnly Or MsgBoxStyle.Information, "協力業者情報削除確認完了")
                End If
            End If

        Catch ex As Exception
            Dim log As New clsLog
            log.outErrLog(ex.Message & vbCrLf & ex.StackTrace)
            ErrMsgDialog_2(getErrMsg("90001", ex))
            End
        End Try
    End Sub

End Class
