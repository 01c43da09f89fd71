''' <summary>
''' Records cancel (逸注) details for the one business code in select_business_cd, which the caller
''' must set before showing the form. Load fills the person combos and year lists and sets today as
''' the cancel date. It then overlays inquiry, estimate and cancel rows read by that code. The
''' estimate button saves the estimate dialog's result in its own transaction. The register button
''' validates the input, writes the cancel row and inquiry update in one transaction, and closes
''' with OK. Each handler logs any exception, shows it and ends the whole application.
''' </summary>
Public Class frm_cancel

    ''' <summary>
    ''' Key for every lookup and write in this form; it is also passed on to the estimate and
    ''' inquiry view dialogs.
    ''' </summary>
    Public select_business_cd As String


    Private Sub btn_cancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_cancel.Click
        Me.Close()
    End Sub

    Private Sub btn_estimate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_estimate.Click
        Try
            Dim Frm As New frm_estimate
            Frm.select_business_cd = select_business_cd
            ' Only an OK result saves. Cancelling the dialog writes nothing and leaves the labels
            ' as they were.
            If Frm.ShowDialog() = Windows.Forms.DialogResult.OK Then
                Dim sql As New clsSQLEX
                sql.BeginTransaction()
                ' The existence check is read without the sql transaction object. Exactly one row
                ' means update; zero or several rows fall through to insert.
                Dim ds As DataSet = selectEstimate(select_business_cd)
                Dim ret As Integer
                If ds.Tables(0).Rows.Count = 1 Then
                    'データがある場合は、UPDATE
                    ret = updateEstimate(sql, select_business_cd, Frm.txt_construction_name.Text, Frm.estimate_date, Frm.estimator_cd, Frm.estimator, Frm.order_expected_date, Frm.completion_expected_date, Frm.estimate_money, Frm.cost, Frm.gross_margin, Frm.gross_margin_rate, Frm.memo)
                Else
                    'データが無い場合はinsert
                    ret = insertEstimate(sql, select_business_cd, Frm.txt_construction_name.Text, Frm.estimate_date, Frm.estimator_cd, Frm.estimator, Frm.order_expected_date, Frm.completion_expected_date, Frm.estimate_money, Frm.cost, Frm.gross_margin, Frm.gross_margin_rate, Frm.memo)
                End If
                ' Any count other than one affected row rolls back, and the labels below are not
                ' refreshed, so the form keeps showing the stored values.
                If ret <> 1 Then
                    sql.RollbackTransaction()
                Else
                    sql.CommitTransaction()

                    'データをセットする
                    lbl_construction_name.Text = Frm.txt_construction_name.Text
                    lbl_estimator.Text = Frm.estimator
                    lbl_estimate_date.Text = Frm.estimate_date
                    lbl_estimate_money.Text = formatMoney(Frm.estimate_money)
                    lbl_cost.Text = formatMoney(Frm.cost)
                    lbl_gross_margin.Text = formatMoney(Frm.gross_margin)
                    ' An empty rate shows a blank label because CType of an empty string to Double
                    ' throws, and the catch would then end the program. Otherwise "12.34" displays
                    ' as "12.3%" and "5" as "5.0%".
                    If Frm.gross_margin_rate = "" Then
                        lbl_gross_margin_rate.Text = ""
                    Else
                        Dim gross_margin_rate As Double = 0
                        gross_margin_rate = CType(Frm.gross_margin_rate, Double)
                        lbl_gross_margin_rate.Text = gross_margin_rate.ToString("#0.0") & "%"
                    End If
                    lbl_order_expected_date.Text = Frm.order_expected_date
                    lbl_completion_expected_date.Text = Frm.completion_expected_date
                    txt_estimate_memo.Text = Frm.memo
                End If
            End If
            ' A form shown with ShowDialog is not disposed when it closes, so it is released here.
            Frm.Dispose()
        Catch ex As Exception
            'ロギング
            Dim log As New clsLog
            log.outErrLog(ex.Message + vbCrLf + ex.StackTrace)
            ' End stops the whole application, not just this form.
            ErrMsgDialog_2(getErrMsg("90001", ex))
            End
        End Try
    End Sub

    Private Sub frm_cancel_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            ' These are the starting lists; when a business row is found they are replaced below
            ' by getPersonListAddCd, keyed on the stored person code.
            cmb_receptionist.DataSource = getPersonList.Tables(0)
            cmb_receptionist.DisplayMember = "NAME"
            cmb_receptionist.ValueMember = "PERSON_CD"

            cmb_salesman.DataSource = getPersonList.Tables(0)
            cmb_salesman.DisplayMember = "NAME"
            cmb_salesman.ValueMember = "PERSON_CD"

            '年をセット
            cmb_accepted_year.Items.Clear()
            cmb_cancel_year.Items.Clear()
            ' Years run newest first, from the current year plus ADD_YEAR down to START_YEAR, and
            ' fill both year combos identically.
            For i As Integer = DateAndTime.Now.Year + ADD_YEAR To START_YEAR Step -1
                cmb_accepted_year.Items.Add(i)
                cmb_cancel_year.Items.Add(i)
            Next
            cmb_cancel_year.Text = DateAndTime.Now.Year
            ' Month and day are zero-padded to two digits, so March becomes "03" while 12 stays
            ' "12".
            If DateAndTime.Now.Month < 10 Then
                cmb_cancel_month.Text = "0" & DateAndTime.Now.Month
            Else
                cmb_cancel_month.Text = DateAndTime.Now.Month
            End If
            If DateAndTime.Now.Day < 10 Then
                cmb_cancel_day.Text = "0" & DateAndTime.Now.Day
            Else
                cmb_cancel_day.Text = DateAndTime.Now.Day
            End If

            ' Default status; at register its code from getStatusCode decides whether the cancel
            ' row is deleted again.
            cmb_status.Text = "逸注"
            'データを取得
            Dim ds As DataSet
            ds = selectBusiness(select_business_cd)
            If Not (ds Is Nothing) Then
                ' The accepted date and person fields are filled only when exactly one business
                ' row matches; otherwise the combos keep the plain person list and no selection.
                If ds.Tables(0).Rows.Count() = 1 Then
                    cmb_receptionist.DataSource = getPersonListAddCd(convertDBNull_int(ds.Tables(0).Rows(0).Item("RECEPTIONIST_CD"))).Tables(0)
                    cmb_receptionist.DisplayMember = "NAME"
                    cmb_receptionist.ValueMember = "PERSON_CD"
                    cmb_receptionist.Text = convertDBNull(ds.Tables(0).Rows(0).Item("RECEPTIONIST_NAME"))

                    cmb_salesman.DataSource = getPersonListAddCd(convertDBNull_int(ds.Tables(0).Rows(0).Item("SALESMAN_CD"))).Tables(0)
                    cmb_salesman.DisplayMember = "NAME"
                    cmb_salesman.ValueMember = "PERSON_CD"
                    cmb_salesman.Text = convertDBNull(ds.Tables(0).Rows(0).Item("SALESMAN_NAME"))

                    ' The stored receptionist date is split into the three accepted-date combos.
                    splitDate(convertDBNull(ds.Tables(0).Rows(0).Item("RECEPTIONIST_DATE")), cmb_accepted_year.Text, cmb_accepted_month.Text, cmb_accepted_day.Text)
                End If
            End If
            'データを取得
            ds = selectEstimate(select_business_cd)
            If Not (ds Is Nothing) Then
                If ds.Tables(0).Rows.Count() = 1 Then
                    lbl_construction_name.Text = convertDBNull(ds.Tables(0).Rows(0).Item("CONSTRUCTION_NAME"))
                    lbl_estimator.Text = convertDBNull(ds.Tables(0).Rows(0).Item("ESTIMATOR"))
                    lbl_estimate_date.Text = convertDBNull(ds.Tables(0).Rows(0).Item("ESTIMATE_DATE"))
                    lbl_order_expected_date.Text = convertDBNull(ds.Tables(0).Rows(0).Item("ORDER_EXPECTED_DATE"))
                    lbl_completion_expected_date.Text = convertDBNull(ds.Tables(0).Rows(0).Item("COMPLETION_EXPECTED_DATE"))
                    lbl_estimate_money.Text = convertDBNull(ds.Tables(0).Rows(0).Item("ESTIMATE_MONEY"))
                    lbl_estimate_money.Text = formatMoney(lbl_estimate_money.Text)
                    lbl_cost.Text = convertDBNull(ds.Tables(0).Rows(0).Item("COST"))
                    lbl_cost.Text = formatMoney(lbl_cost.Text)
                    lbl_gross_margin.Text = convertDBNull(ds.Tables(0).Rows(0).Item("GROSS_MARGIN"))
                    lbl_gross_margin.Text = formatMoney(lbl_gross_margin.Text)

                    Dim gross_margin_rate As Double = 0
                    ' Same empty-string guard as in the estimate handler, since a NULL rate comes
                    ' back empty from convertDBNull.
                    If convertDBNull(ds.Tables(0).Rows(0).Item("GROSS_MARGIN_RATE")) <> "" Then
                        gross_margin_rate = CType(convertDBNull(ds.Tables(0).Rows(0).Item("GROSS_MARGIN_RATE")), Double)
                        lbl_gross_margin_rate.Text = gross_margin_rate.ToString("#0.0") & "%"
                    Else
                        lbl_gross_margin_rate.Text = ""
                    End If
                    txt_estimate_memo.Text = convertDBNull(ds.Tables(0).Rows(0).Item("MEMO"))
                End If
            End If
            'データを取得
            ds = selectCancelFromCd(select_business_cd)
            If Not (ds Is Nothing) Then
                If ds.Tables(0).Rows.Count() = 1 Then
                    cmb_cancel_kind.Text = convertDBNull(ds.Tables(0).Rows(0).Item("CANCEL_KIND"))
                    splitDate(convertDBNull(ds.Tables(0).Rows(0).Item("CANCEL_DATE")), cmb_cancel_year.Text, cmb_cancel_month.Text, cmb_cancel_day.Text)
                    txt_competition.Text = convertDBNull(ds.Tables(0).Rows(0).Item("COMPETITION"))
                    txt_reason.Text = convertDBNull(ds.Tables(0).Rows(0).Item("CANCEL_REASON"))
                End If
            End If

        Catch ex As Exception
            'ロギング
            Dim log As New clsLog
            log.outErrLog(ex.Message + vbCrLf + ex.StackTrace)
            ErrMsgDialog_2(getErrMsg("90001", ex))
            End
        End Try
    End Sub

    Private Sub btn_regist_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_regist.Click
        Try
            Dim errMsg As String = ""
            If cmb_receptionist.Text = "" Then
                errMsg += "受付担当者を選択してください。" + vbCrLf
            End If
            If cmb_salesman.Text = "" Then
                errMsg += "営業担当者を選択してください。" + vbCrLf
            End If

            ' Messages accumulate so every problem is shown in one dialog. checkDate returning
            ' non-zero means the parts do not form a valid date.
            If cmb_accepted_year.Text = "" Or cmb_accepted_month.Text = "" Or cmb_accepted_day.Text = "" Then
                errMsg += "受付日が入力されていません。" + vbCrLf
            Else
                If checkDate(cmb_accepted_year.Text, cmb_accepted_month.Text, cmb_accepted_day.Text) <> 0 Then
                    errMsg += "受付日が正しくありません。" + vbCrLf
                End If
            End If
            ' The cancel date gets no separate empty check; it relies on checkDate alone.
            If checkDate(cmb_cancel_year.Text, cmb_cancel_month.Text, cmb_cancel_day.Text) <> 0 Then
                errMsg += "逸注日が正しくありません。"
            End If
            If errMsg <> "" Then
                ErrMsgDialog(errMsg)
                Exit Sub
            End If


            '逸注テーブルを検索。データが既にあればUPDATE、無ければINSERT
            Dim ds As DataSet = selectCancelFromCd(select_business_cd)
            Dim sql As New clsSQLEX
            Dim ret As Integer
            ' The status text is converted once and reused for the inquiry update and the delete
            ' decision.
            Dim statusCd As String = getStatusCode(cmb_status.Text)

            'トランザクションを開始
            sql.BeginTransaction()

            '逸注テーブル登録処理
            If ds.Tables(0).Rows.Count = 1 Then
                'データがある場合は、UPDATE
                ret = updateCancelInfo(sql, select_business_cd, cmb_cancel_year.Text & "/" & cmb_cancel_month.Text & "/" & cmb_cancel_day.Text, cmb_cancel_kind.Text, txt_competition.Text, txt_reason.Text)
            Else
                'データが無い場合はinsert
                ret = insertCancelInfo(sql, select_business_cd, cmb_cancel_year.Text & "/" & cmb_cancel_month.Text & "/" & cmb_cancel_day.Text, cmb_cancel_kind.Text, txt_competition.Text, txt_reason.Text)
            End If
            ' On failure it rolls back and returns silently, leaving the form open for another
            ' attempt.
            If ret <> 1 Then
                sql.RollbackTransaction()
                Exit Sub
            End If

            '引合テーブル更新処理（受付日、営業担当者、受付担当者、ステータス）
            ret = updateInquiry(sql, select_business_cd, cmb_receptionist.SelectedValue, cmb_salesman.SelectedValue, cmb_accepted_year.Text & "/" & cmb_accepted_month.Text & "/" & cmb_accepted_day.Text, statusCd)

            ' The inquiry update must also affect exactly one row. Otherwise the already written
            ' cancel row is rolled back with it.
            If ret <> 1 Then
                sql.RollbackTransaction()
            Else
                ' Choosing the STATUS_NEGOTIATIONS status removes the cancel row inside the same
                ' transaction, so the commit leaves no cancel record. The delete's return value is
                ' not checked before committing.
                If statusCd = STATUS_NEGOTIATIONS Then
                    ret = deleteCancel(sql, select_business_cd)
                End If
                sql.CommitTransaction()
                ' OK tells the caller that both writes were committed.
                Me.DialogResult = Windows.Forms.DialogResult.OK
                Me.Close()
            End If
        Catch ex As Exception
            'ロギング
            Dim log As New clsLog
            log.outErrLog(ex.Message + vbCrLf + ex.StackTrace)
            ErrMsgDialog_2(getErrMsg("90001", ex))
            End
        End Try
    End Sub

    Private Sub btn_inquiry_view_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_inquiry_view.Click
        Try
            ' Opens the inquiry view modally for the same business code and disposes it
            ' afterwards; nothing on this form is refreshed.
            Dim Frm As New frm_inquiry_view
            Frm.select_business_cd = select_business_cd
            Frm.ShowDialog()
            Frm.Dispose()
        Catch ex As Exception
            'ロギング
            Dim log As New clsLog
            log.outErrLog(ex.Message + vbCrLf + ex.StackTrace)
            ErrMsgDialog_2(getErrMsg("90001", ex))
            End
        End Try
    End Sub
End Class
