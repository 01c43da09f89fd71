''' <summary>
''' Records that a business case has been stopped. On load it fills the person and year combos,
''' defaults the stop date to today, then overlays the case's stored reception data, its estimate
''' and any existing stop record, all keyed by select_business_cd, which the caller must set before
''' showing the form. Registering writes the stop record and then the inquiry row in one clsSQLEX
''' transaction, rolling back if either write affects a row count other than one. The estimate
''' button edits the estimate in frm_estimate, saves it and refreshes the labels. Every handler
''' except cancel logs any exception, shows a message and ends the whole application with End.
''' </summary>
Public Class frm_stop

    '引数
    Public select_business_cd As String

    ''' <summary>
    ''' The form closes without setting DialogResult, so a caller using ShowDialog receives Cancel
    ''' rather than OK.
    ''' </summary>
    Private Sub btn_cancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_cancel.Click

        '画面を閉じる
        Me.Close()

    End Sub

    Private Sub btn_estimate_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btn_estimate.Click
        Try

            Dim estimate As New frm_estimate

            ' frm_estimate gets the same case key, so it works on the estimate for this case.
            estimate.select_business_cd = select_business_cd

            ' The estimate is saved and the labels refreshed only when the estimate dialog returns
            ' OK.
            If estimate.ShowDialog = Windows.Forms.DialogResult.OK Then

                Dim obj_SQLEX As New clsSQLEX
                obj_SQLEX.BeginTransaction()

                '見積情報があるか確認
                Dim DS_Select As DataSet = selectEstimate(select_business_cd)
                Dim Ret As Integer

                ' Exactly one existing row means update; zero rows, or more than one, falls
                ' through to insert.
                If DS_Select.Tables(0).Rows.Count = 1 Then

                    '見積情報がある場合
                    Ret = updateEstimate(obj_SQLEX, select_business_cd, estimate.txt_construction_name.Text, estimate.estimate_date, estimate.estimator_cd, estimate.estimator, estimate.order_expected_date, estimate.completion_expected_date, estimate.estimate_money, estimate.cost, estimate.gross_margin, estimate.gross_margin_rate, estimate.memo)


                Else

                    '見積情報がない場合
                    Ret = insertEstimate(obj_SQLEX, select_business_cd, estimate.txt_construction_name.Text, estimate.estimate_date, estimate.estimator_cd, estimate.estimator, estimate.order_expected_date, estimate.completion_expected_date, estimate.estimate_money, estimate.cost, estimate.gross_margin, estimate.gross_margin_rate, estimate.memo)

                End If

                '見積情報更新件数が1件でない場合はロールバック
                If Ret <> 1 Then

                    ' After a rollback the labels keep their previous values, because the refresh
                    ' runs only after a commit.
                    obj_SQLEX.RollbackTransaction()

                Else

                    'コミット
                    obj_SQLEX.CommitTransaction()

                    '画面情報更新
                    lbl_construction_name.Text = estimate.txt_construction_name.Text
                    lbl_estimator.Text = estimate.estimator
                    lbl_estimate_date.Text = estimate.estimate_date
                    lbl_estimate_money.Text = estimate.estimate_money
                    ' The raw value is written first and then replaced by its formatMoney form.
                    lbl_estimate_money.Text = formatMoney(lbl_estimate_money.Text)
                    lbl_cost.Text = estimate.cost
                    lbl_cost.Text = formatMoney(lbl_cost.Text)
                    lbl_gross_margin.Text = estimate.gross_margin
                    lbl_gross_margin.Text = formatMoney(lbl_gross_margin.Text)
                    ' An empty rate shows a blank label; otherwise it is parsed and shown with one
                    ' decimal and a percent sign, e.g. "25.46" becomes "25.5%".
                    If estimate.gross_margin_rate = "" Then
                        lbl_gross_margin_rate.Text = ""
                    Else
                        Dim GMrate As Double = 0.0
                        GMrate = CDbl(estimate.gross_margin_rate)
                        lbl_gross_margin_rate.Text = GMrate.ToString("#0.0") + "%"
                    End If
                    lbl_order_expected_date.Text = estimate.order_expected_date
                    lbl_completion_expected_date.Text = estimate.completion_expected_date
                    txt_estimate_memo.Text = estimate.memo


                End If

            End If

            ' Dispose is skipped if an exception is thrown, but the Catch block then ends the
            ' application anyway.
            estimate.Dispose()
        Catch ex As Exception
            Dim cls_Log As New clsLog

            '例外が発生した時の処理を記述
            cls_Log.outErrLog(ex.Message + vbCrLf + ex.StackTrace)
            ' End stops the whole application after the dialog, not just this form.
            Call ErrMsgDialog_2(getErrMsg("90001", ex))
            End

        End Try
    End Sub

    ''' <summary>
    ''' Defaults are set first and then overwritten by stored values, so the order of the blocks
    ''' below matters.
    ''' </summary>
    Private Sub frm_stop_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Try

            '担当者の取得
            cmb_receptionist.DataSource = getPersonList.Tables(0)
            cmb_receptionist.DisplayMember = "NAME"
            cmb_receptionist.ValueMember = "PERSON_CD"
            cmb_salesman.DataSource = getPersonList.Tables(0)
            cmb_salesman.DisplayMember = "NAME"
            cmb_salesman.ValueMember = "PERSON_CD"

            cmb_accepted_year.Items.Clear()
            ' Years are listed in descending order, from Now.Year + ADD_YEAR down to START_YEAR;
            ' if START_YEAR is larger, no items are added.
            For i As Integer = Now.Year + ADD_YEAR To START_YEAR Step -1
                cmb_accepted_year.Items.Add(i)
            Next

            cmb_stop_year.Items.Clear()
            For i As Integer = Now.Year + ADD_YEAR To START_YEAR Step -1
                cmb_stop_year.Items.Add(i)
            Next

            ' The stop date defaults to today, with month and day padded to two digits, e.g. month
            ' 3 becomes "03". A stored stop record replaces this later.
            cmb_stop_year.Text = CStr(Now.Year)
            If Now.Month < 10 Then
                cmb_stop_month.Text = "0" & Now.Month
            Else
                cmb_stop_month.Text = CStr(Now.Month)
            End If
            If Now.Day < 10 Then
                cmb_stop_day.Text = "0" & Now.Day
            Else
                cmb_stop_day.Text = CStr(Now.Day)
            End If


            ' This default status is replaced from the case row when exactly one is found.
            cmb_status.Text = "中止"

            '案件情報
            Dim DS_business As DataSet = selectBusiness(select_business_cd)

            If Not DS_business Is Nothing Then

                If DS_business.Tables(0).Rows.Count = 1 Then

                    ' The combos are bound again using the case's stored person code, and the
                    ' stored name is then selected through Text.
                    cmb_receptionist.DataSource = getPersonListAddCd(convertDBNull_int(DS_business.Tables(0).Rows(0)("RECEPTIONIST_CD"))).Tables(0)
                    cmb_receptionist.DisplayMember = "NAME"
                    cmb_receptionist.ValueMember = "PERSON_CD"
                    cmb_receptionist.Text = convertDBNull(DS_business.Tables(0).Rows(0)("RECEPTIONIST_NAME"))
                    cmb_salesman.DataSource = getPersonListAddCd(convertDBNull_int(DS_business.Tables(0).Rows(0)("SALESMAN_CD"))).Tables(0)
                    cmb_salesman.DisplayMember = "NAME"
                    cmb_salesman.ValueMember = "PERSON_CD"
                    cmb_salesman.Text = convertDBNull(DS_business.Tables(0).Rows(0)("SALESMAN_NAME"))
                    Dim reDateStr As String = convertDBNull(DS_business.Tables(0).Rows(0)("RECEPTIONIST_DATE"))
                    ' splitDate receives the stored date and the three combo Text properties; if
                    ' its parameters are ByRef, VB copies the parts back into the combos.
                    splitDate(reDateStr, cmb_accepted_year.Text, cmb_accepted_month.Text, cmb_accepted_day.Text)
                    cmb_status.Text = getStatusName(CInt(DS_business.Tables(0).Rows(0)("STATUS")))

                End If

            End If

            '見積情報
            Dim DS_Estimate As DataSet = selectEstimate(select_business_cd)

            If Not DS_Estimate Is Nothing Then

                ' Labels are filled only when exactly one estimate row exists; otherwise they keep
                ' their designer values.
                If DS_Estimate.Tables(0).Rows.Count = 1 Then

                    lbl_construction_name.Text = convertDBNull(DS_Estimate.Tables(0).Rows(0)("CONSTRUCTION_NAME"))
                    lbl_estimator.Text = convertDBNull(DS_Estimate.Tables(0).Rows(0)("ESTIMATOR"))
                    lbl_estimate_date.Text = convertDBNull(DS_Estimate.Tables(0).Rows(0)("ESTIMATE_DATE"))
                    lbl_order_expected_date.Text = convertDBNull(DS_Estimate.Tables(0).Rows(0)("ORDER_EXPECTED_DATE"))
                    lbl_completion_expected_date.Text = convertDBNull(DS_Estimate.Tables(0).Rows(0)("COMPLETION_EXPECTED_DATE"))
                    lbl_estimate_money.Text = convertDBNull(DS_Estimate.Tables(0).Rows(0)("ESTIMATE_MONEY"))
                    lbl_estimate_money.Text = formatMoney(lbl_estimate_money.Text)
                    lbl_cost.Text = convertDBNull(DS_Estimate.Tables(0).Rows(0)("COST"))
                    lbl_cost.Text = formatMoney(lbl_cost.Text)
                    lbl_gross_margin.Text = convertDBNull(DS_Estimate.Tables(0).Rows(0)("GROSS_MARGIN"))
                    lbl_gross_margin.Text = formatMoney(lbl_gross_margin.Text)
                    Dim GMrate As Double = 0.0

                    ' This uses the same blank-or-one-decimal rule as the estimate button, here
                    ' applied to the stored rate.
                    If Not convertDBNull(DS_Estimate.Tables(0).Rows(0)("GROSS_MARGIN_RATE")) = "" Then
                        GMrate = CDbl(convertDBNull(DS_Estimate.Tables(0).Rows(0)("GROSS_MARGIN_RATE")))
                        lbl_gross_margin_rate.Text = GMrate.ToString("#0.0") + "%"
                    Else
                        lbl_gross_margin_rate.Text = ""
                    End If

                    txt_estimate_memo.Text = convertDBNull(DS_Estimate.Tables(0).Rows(0)("MEMO"))

                End If

            End If

            '中止情報
            Dim DS_Stop As DataSet = selectStopInfo(select_business_cd)

            If Not DS_Stop Is Nothing Then

                If DS_Stop.Tables(0).Rows.Count = 1 Then

                    Dim reDateStr As String = convertDBNull(DS_Stop.Tables(0).Rows(0)("STOP_DATE"))
                    ' A stored stop date replaces today's default that was set above.
                    splitDate(reDateStr, cmb_stop_year.Text, cmb_stop_month.Text, cmb_stop_day.Text)
                    txt_reason.Text = convertDBNull(DS_Stop.Tables(0).Rows(0)("STOP_REASON"))

                End If

            End If

        Catch ex As Exception
            Dim cls_Log As New clsLog

            '例外が発生した時の処理を記述
            cls_Log.outErrLog(ex.Message + vbCrLf + ex.StackTrace)
            Call ErrMsgDialog_2(getErrMsg("90001", ex))
            End

        End Try

    End Sub

    ''' <summary>
    ''' All validation messages are collected and shown together in one dialog; nothing is written
    ''' while any message remains.
    ''' </summary>
    Private Sub btn_regist_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_regist.Click

        Try

            Dim ErrMsg As String = ""

            If cmb_receptionist.Text = "" Then
                ErrMsg += "受付担当者を選択してください。" & vbCrLf
            End If

            If cmb_salesman.Text = "" Then
                ErrMsg += "営業担当者を選択してください。" & vbCrLf
            End If

            ' The received date is checked for validity only when all three parts are present, so
            ' the user gets a single message for it.
            If cmb_accepted_year.Text = "" Or cmb_accepted_month.Text = "" Or cmb_accepted_day.Text = "" Then
                ErrMsg += "受付日が入力されていません。" & vbCrLf
            Else
                If checkDate(cmb_accepted_year.Text, cmb_accepted_month.Text, cmb_accepted_day.Text) <> 0 Then
                    ErrMsg += "受付日が正しくありません。" & vbCrLf
                End If
            End If

            ' The stop date has no separate blank check; any nonzero checkDate result counts as
            ' invalid.
            If checkDate(cmb_stop_year.Text, cmb_stop_month.Text, cmb_stop_day.Text) <> 0 Then
                ErrMsg += "中止日が正しくありません。" & vbCrLf
            End If


            If Not ErrMsg = "" Then
                ErrMsgDialog(ErrMsg)
                Exit Sub
            End If

            Dim obj_SQLEX As New clsSQLEX


            ' The status text is converted to its code and passed to updateInquiry as a string.
            Dim STS As String = CStr(getStatusCode(cmb_status.Text))

            '中止情報があるか確認
            Dim DS_Select As DataSet = selectStopInfo(select_business_cd)

            Dim Ret As Integer

            obj_SQLEX.BeginTransaction()

            ' The stop date is sent as year, month and day joined with "/". One existing row means
            ' update; otherwise a new row is inserted.
            If DS_Select.Tables(0).Rows.Count = 1 Then

                '中止情報がある場合、更新
                Ret = updateStopInfo(obj_SQLEX, select_business_cd, cmb_stop_year.Text & "/" & cmb_stop_month.Text & "/" & cmb_stop_day.Text, txt_reason.Text)
            Else
                '中止情報がない場合、登録
                Ret = insertStopInfo(obj_SQLEX, select_business_cd, cmb_stop_year.Text & "/" & cmb_stop_month.Text & "/" & cmb_stop_day.Text, txt_reason.Text)
            End If

            '中止情報が更新（登録）されない場合
            If Ret <> 1 Then
                'ロールバック
                obj_SQLEX.RollbackTransaction()
                ' The form stays open after this rollback and shows no message.
                Exit Sub
            End If


            '引合情報が更新されない場合
            Ret = updateInquiry(obj_SQLEX, select_business_cd, CStr(cmb_receptionist.SelectedValue), CStr(cmb_salesman.SelectedValue), cmb_accepted_year.Text & "/" & cmb_accepted_month.Text & "/" & cmb_accepted_day.Text, STS)
            If Ret <> 1 Then
                'ロールバック
                obj_SQLEX.RollbackTransaction()
            Else
                ' The stop record for status code 1 is deleted in the same transaction before the
                ' commit; its result is not checked before the dialog closes with OK.
                If CDbl(STS) = STATUS_NEGOTIATIONS Then
                    '中止情報を削除
                    Ret = deleteStop(obj_SQLEX, select_business_cd)
                End If
                'コミット
                obj_SQLEX.CommitTransaction()

                ' Setting OK closes the modal form and tells the caller that the registration was
                ' committed.
                Me.DialogResult = DialogResult.OK
                Me.Close()

            End If

        Catch ex As Exception
            Dim cls_Log As New clsLog

            '例外が発生した時の処理を記述
            cls_Log.outErrLog(ex.Message + vbCrLf + ex.StackTrace)
            Call ErrMsgDialog_2(getErrMsg("90001", ex))
            End

        End Try

    End Sub

    ''' <summary>
    ''' Opens the inquiry view for the same case as a modal dialog and disposes it after it closes.
    ''' Nothing is read back from it.
    ''' </summary>
    Private Sub btn_inquiry_view_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_inquiry_view.Click
        Try

            Dim frm_iview As New frm_inquiry_view

            frm_iview.select_business_cd = select_business_cd
            Call frm_iview.ShowDialog()
            frm_iview.Dispose()

        Catch ex As Exception
            Dim cls_Log As New clsLog

            '例外が発生した時の処理を記述
            cls_Log.outErrLog(ex.Message + vbCrLf + ex.StackTrace)
            Call ErrMsgDialog_2(getErrMsg("90001", ex))
            End

        End Try
    End Sub

End Class
