''' <summary>
''' 営業情報（延期）ダイアログ。OK のとき呼び出し元が一覧を更新する。
''' frm_stop と同じ作り：延期情報（TBL_POSTPONEMENT）と受付情報・ステータスを登録し、折衝中に戻すと延期情報を消す。
''' </summary>
Public Class frm_postponement

    ''' <summary>
    ''' The caller must set this before showing the dialog; Load and every save use it as the case
    ''' key.
    ''' </summary>
    Public select_business_cd As String

    Private Sub btn_cancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_cancel.Click
        Me.Close()
    End Sub

    Private Sub frm_postponement_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            '担当者の取得
            cmb_receptionist.DataSource = getPersonList.Tables(0)
            cmb_receptionist.DisplayMember = "NAME"
            cmb_receptionist.ValueMember = "PERSON_CD"
            cmb_salesman.DataSource = getPersonList.Tables(0)
            cmb_salesman.DisplayMember = "NAME"
            cmb_salesman.ValueMember = "PERSON_CD"

            cmb_accepted_year.Items.Clear()
            cmb_postponement_year.Items.Clear()
            ' Years run from newest to oldest, from Now.Year + ADD_YEAR down to START_YEAR, and
            ' the same range fills both year combos.
            For i As Integer = Now.Year + ADD_YEAR To START_YEAR Step -1
                cmb_accepted_year.Items.Add(i)
                cmb_postponement_year.Items.Add(i)
            Next
            ' The postponement date defaults to today with zero-padded month and day (March 5
            ' shows as "03" and "05"); an existing postponement record overwrites it later in
            ' Load.
            cmb_postponement_year.Text = CStr(Now.Year)
            cmb_postponement_month.Text = Now.Month.ToString("00")
            cmb_postponement_day.Text = Now.Day.ToString("00")

            ' This default status applies only when no single case row is found below.
            cmb_status.Text = "延期"

            '案件情報
            Dim DS_business As DataSet = selectBusiness(select_business_cd)
            ' The case data is used only when exactly one row comes back; otherwise the defaults
            ' stay.
            If Not DS_business Is Nothing AndAlso DS_business.Tables(0).Rows.Count = 1 Then
                Dim row As DataRow = DS_business.Tables(0).Rows(0)
                ' The receptionist list is rebound through getPersonListAddCd with the case's
                ' stored code, and the entry is then chosen by matching the stored name text.
                cmb_receptionist.DataSource = getPersonListAddCd(convertDBNull_int(row("RECEPTIONIST_CD"))).Tables(0)
                cmb_receptionist.DisplayMember = "NAME"
                cmb_receptionist.ValueMember = "PERSON_CD"
                cmb_receptionist.Text = convertDBNull(row("RECEPTIONIST_NAME"))
                cmb_salesman.DataSource = getPersonListAddCd(convertDBNull_int(row("SALESMAN_CD"))).Tables(0)
                cmb_salesman.DisplayMember = "NAME"
                cmb_salesman.ValueMember = "PERSON_CD"
                cmb_salesman.Text = convertDBNull(row("SALESMAN_NAME"))
                splitDate(convertDBNull(row("RECEPTIONIST_DATE")), cmb_accepted_year.Text, cmb_accepted_month.Text, cmb_accepted_day.Text)
                ' The status name is derived from the case's numeric status and replaces the
                ' default "延期".
                cmb_status.Text = getStatusName(CInt(row("STATUS")))
            End If

            '見積情報
            Dim DS_Estimate As DataSet = selectEstimate(select_business_cd)
            ' Estimate labels stay blank unless exactly one estimate row exists.
            If Not DS_Estimate Is Nothing AndAlso DS_Estimate.Tables(0).Rows.Count = 1 Then
                Dim row As DataRow = DS_Estimate.Tables(0).Rows(0)
                lbl_construction_name.Text = convertDBNull(row("CONSTRUCTION_NAME"))
                lbl_estimator.Text = convertDBNull(row("ESTIMATOR"))
                lbl_estimate_date.Text = convertDBNull(row("ESTIMATE_DATE"))
                lbl_order_expected_date.Text = convertDBNull(row("ORDER_EXPECTED_DATE"))
                lbl_completion_expected_date.Text = convertDBNull(row("COMPLETION_EXPECTED_DATE"))
                lbl_estimate_money.Text = formatMoney(convertDBNull(row("ESTIMATE_MONEY")))
                lbl_cost.Text = formatMoney(convertDBNull(row("COST")))
                lbl_gross_margin.Text = formatMoney(convertDBNull(row("GROSS_MARGIN")))
                lbl_gross_margin_rate.Text = formatRate(convertDBNull(row("GROSS_MARGIN_RATE")))
                txt_estimate_memo.Text = convertDBNull(row("MEMO"))
            End If

            '延期情報
            Dim DS_Postponement As DataSet = selectPostponement(select_business_cd)
            ' A stored postponement replaces the default of today and fills in the reason.
            If Not DS_Postponement Is Nothing AndAlso DS_Postponement.Tables(0).Rows.Count = 1 Then
                splitDate(convertDBNull(DS_Postponement.Tables(0).Rows(0)("POSTPONEMENT_DATE")), cmb_postponement_year.Text, cmb_postponement_month.Text, cmb_postponement_day.Text)
                txt_reason.Text = convertDBNull(DS_Postponement.Tables(0).Rows(0)("POSTPONEMENT_REASON"))
            End If

        Catch ex As Exception
            ' Any Load error is logged, shown as error 90001, and ends the application.
            Dim cls_Log As New clsLog
            cls_Log.outErrLog(ex.Message + vbCrLf + ex.StackTrace)
            Call ErrMsgDialog_2(getErrMsg("90001", ex))
            End
        End Try
    End Sub

    '粗利率の表示（空は空欄、12.34 は "12.3%"）
    Private Function formatRate(ByVal rate As String) As String
        ' Returning early for an empty value keeps CDbl from throwing on "".
        If rate = "" Then
            Return ""
        End If
        ' The value is already a percentage and is only rounded to one decimal: 5 becomes "5.0%",
        ' 12.34 becomes "12.3%".
        Return CDbl(rate).ToString("#0.0") + "%"
    End Function

    Private Sub btn_estimate_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btn_estimate.Click
        Try
            Dim estimate As New frm_estimate
            estimate.select_business_cd = select_business_cd

            ' Changes from the estimate dialog are saved only when it closes with OK.
            If estimate.ShowDialog = Windows.Forms.DialogResult.OK Then
                Dim obj_SQLEX As New clsSQLEX
                obj_SQLEX.BeginTransaction()
                Dim Ret As Integer
                ' An update or an insert is chosen by whether exactly one estimate row already
                ' exists for the case.
                If selectEstimate(select_business_cd).Tables(0).Rows.Count = 1 Then
                    Ret = updateEstimate(obj_SQLEX, select_business_cd, estimate.txt_construction_name.Text, estimate.estimate_date, estimate.estimator_cd, estimate.estimator, estimate.order_expected_date, estimate.completion_expected_date, estimate.estimate_money, estimate.cost, estimate.gross_margin, estimate.gross_margin_rate, estimate.memo)
                Else
                    Ret = insertEstimate(obj_SQLEX, select_business_cd, estimate.txt_construction_name.Text, estimate.estimate_date, estimate.estimator_cd, estimate.estimator, estimate.order_expected_date, estimate.completion_expected_date, estimate.estimate_money, estimate.cost, estimate.gross_margin, estimate.gross_margin_rate, estimate.memo)
                End If

                ' On rollback the labels keep their old values; they are refreshed only after a
                ' commit.
                If Ret <> 1 Then
                    obj_SQLEX.RollbackTransaction()
                Else
                    obj_SQLEX.CommitTransaction()
                    ' The labels are refilled from the dialog's own values rather than by querying
                    ' the database again.
                    lbl_construction_name.Text = estimate.txt_construction_name.Text
                    lbl_estimator.Text = estimate.estimator
                    lbl_estimate_date.Text = estimate.estimate_date
                    lbl_estimate_money.Text = formatMoney(estimate.estimate_money)
                    lbl_cost.Text = formatMoney(estimate.cost)
                    lbl_gross_margin.Text = formatMoney(estimate.gross_margin)
                    lbl_gross_margin_rate.Text = formatRate(estimate.gross_margin_rate)
                    lbl_order_expected_date.Text = estimate.order_expected_date
                    lbl_completion_expected_date.Text = estimate.completion_expected_date
                    txt_estimate_memo.Text = estimate.memo
                End If
            End If
            ' The dialog is disposed after both OK and cancel; on an exception, End runs instead.
            estimate.Dispose()
        Catch ex As Exception
            Dim cls_Log As New clsLog
            cls_Log.outErrLog(ex.Message + vbCrLf + ex.StackTrace)
            Call ErrMsgDialog_2(getErrMsg("90001", ex))
            End
        End Try
    End Sub

    Private Sub btn_regist_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_regist.Click
        Try
            ' Validation errors are collected into one message so that every problem is shown at
            ' once.
            Dim ErrMsg As String = ""
            If cmb_receptionist.Text = "" Then
                ErrMsg += "受付担当者を選択してください。" & vbCrLf
            End If
            If cmb_salesman.Text = "" Then
                ErrMsg += "営業担当者を選択してください。" & vbCrLf
            End If
            ' Empty fields are reported before the date validity check; otherwise checkDate must
            ' return 0 for a valid date.
            If cmb_accepted_year.Text = "" Or cmb_accepted_month.Text = "" Or cmb_accepted_day.Text = "" Then
                ErrMsg += "受付日が入力されていません。" & vbCrLf
            ElseIf checkDate(cmb_accepted_year.Text, cmb_accepted_month.Text, cmb_accepted_day.Text) <> 0 Then
                ErrMsg += "受付日が正しくありません。" & vbCrLf
            End If
            ' Unlike the accepted date, the postponement date has no separate empty-field message;
            ' only checkDate's result is checked.
            If checkDate(cmb_postponement_year.Text, cmb_postponement_month.Text, cmb_postponement_day.Text) <> 0 Then
                ErrMsg += "延期日が正しくありません。" & vbCrLf
            End If
            If Not ErrMsg = "" Then
                ErrMsgDialog(ErrMsg)
                Exit Sub
            End If

            ' The status code is found from the status text in the combo and kept as a string for
            ' updateInquiry.
            Dim STS As String = CStr(getStatusCode(cmb_status.Text))
            ' The date is built as year/month/day from the combo texts, for example "2024/03/05"
            ' when the parts are zero-padded.
            Dim postponement_date As String = cmb_postponement_year.Text & "/" & cmb_postponement_month.Text & "/" & cmb_postponement_day.Text
            Dim Ret As Integer
            Dim obj_SQLEX As New clsSQLEX
            obj_SQLEX.BeginTransaction()

            ' Choosing negotiations removes the postponement record and forces Ret = 1, so the
            ' status update goes ahead even when there was nothing to delete.
            If CInt(STS) = STATUS_NEGOTIATIONS Then
                '折衝中に戻す：延期情報を削除
                deletePostponement(obj_SQLEX, select_business_cd)
                Ret = 1
            ElseIf selectPostponement(select_business_cd).Tables(0).Rows.Count = 1 Then
                Ret = updatePostponement(obj_SQLEX, select_business_cd, postponement_date, txt_reason.Text)
            Else
                Ret = insertPostponement(obj_SQLEX, select_business_cd, postponement_date, txt_reason.Text)
            End If

            ' The inquiry (people, accepted date, status) is updated only after the postponement
            ' step succeeds, inside the same transaction.
            If Ret = 1 Then
                Ret = updateInquiry(obj_SQLEX, select_business_cd, CStr(cmb_receptionist.SelectedValue), CStr(cmb_salesman.SelectedValue), cmb_accepted_year.Text & "/" & cmb_accepted_month.Text & "/" & cmb_accepted_day.Text, STS)
            End If
            ' If either step fails, both are rolled back and the dialog stays open so the user can
            ' retry.
            If Ret <> 1 Then
                obj_SQLEX.RollbackTransaction()
                ErrMsgDialog("登録に失敗しました。")
                Exit Sub
            End If
            obj_SQLEX.CommitTransaction()

            ' DialogResult OK is how the caller knows to refresh its list.
            Me.DialogResult = DialogResult.OK
            Me.Close()

        Catch ex As Exception
            Dim cls_Log As New clsLog
            cls_Log.outErrLog(ex.Message + vbCrLf + ex.StackTrace)
            Call ErrMsgDialog_2(getErrMsg("90001", ex))
            End
        End Try
    End Sub

    Private Sub btn_inquiry_view_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_inquiry_view.Click
        Try
            ' The inquiry view is opened modally for the same case and disposed once it closes.
            Dim frm_iview As New frm_inquiry_view
            frm_iview.select_business_cd = select_business_cd
            Call frm_iview.ShowDialog()
            frm_iview.Dispose()
        Catch ex As Exception
            Dim cls_Log As New clsLog
            cls_Log.outErrLog(ex.Message + vbCrLf + ex.StackTrace)
            Call ErrMsgDialog_2(getErrMsg("90001", ex))
            End
        End Try
    End Sub

End Class
