''' <summary>
''' Dialog form that registers or discards a construction entry for the business code held in the
''' public field select_business_cd, which must be set before either button is pressed. Register
''' checks all inputs and gathers every problem into one message. If there are none, it writes the
''' following through one clsSQLEX transaction: an estimate row; for 受注 or 引渡し an order row whose
''' margin fields calcgross_margin fills first; for 引渡し a delivery date; and finally a status code.
''' The status combo enables the same fields that validation checks for each status. Exceptions are
''' logged and reported, then the application ends.
''' </summary>
Public Class frm_construction_input

    ''' <summary>
    ''' 選択した事業部CD
    ''' </summary>
    ''' <remarks></remarks>
    Public select_business_cd As String

    ''' <summary>
    ''' キャンセルボタン押下処理
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub btn_cancel_Click( _
            ByVal sender As System.Object, ByVal e As System.EventArgs _
            ) Handles btn_cancel.Click
        ' The deletion runs before DialogResult is set, so if it throws, the dialog never closes
        ' with Cancel and the application ends instead.
        Try
            'マスタデータの削除
            Call mdl_businessSQL.deleteAll_Inquiry(select_business_cd)

            Me.DialogResult = DialogResult.Cancel

        Catch ex As Exception
            ' The message and stack trace go to the log before the dialog is shown, so the log
            ' entry exists even though the following End terminates the whole application.
            Dim err_log As New clsLog
            err_log.outErrLog(ex.Message + vbCrLf + ex.StackTrace)
            'エラーが発生しました
            mdl_Err.ErrMsgDialog_2(getErrMsg("90001", ex))
            End
        End Try
    End Sub

    Private Sub btn_regist_Click( _
            ByVal sender As System.Object, ByVal e As System.EventArgs _
            ) Handles btn_regist.Click
        Try
            ' Errors are appended rather than returned early, so the user sees every invalid field
            ' in one dialog; an empty string after all checks means the input passed.
            Dim message As String = ""

            '工事名
            If txt_construction_name.Text = "" Then
                message = message & "工事名を入力してください。" & vbCrLf
            End If

            '見積日
            If checkDate(cmb_est_year.Text, cmb_est_month.Text, cmb_est_day.Text) <> 0 Then
                ' checkDate is treated as valid only when it returns 0; the same convention
                ' applies to checkSuuji and isNumericWithMinus below.
                message = message & "見積日が正しくありません。" & vbCrLf
            End If

            '見積金額
            If checkSuuji(txt_mitsu_cost.Text) <> 0 Then
                message = message & "見積金額が正しくありません。" & vbCrLf
            End If

            'ステータス
            If cmb_status.Text = "" Then
                message = message & "ステータスを入力してください。" & vbCrLf
            End If

            ''ステータスが受注 or 引渡の場合
            If cmb_status.Text = "受注" Or cmb_status.Text = "引渡し" Then
                '契約日
                If checkDate(cmb_kei_year.Text, cmb_kei_month.Text, cmb_kei_day.Text) <> 0 Then
                    ' The contract checks run only for 受注 and 引渡し, which are the same statuses for
                    ' which cmb_status_SelectedIndexChanged enables these fields.
                    message = message & "契約日が正しくありません。" & vbCrLf
                End If
                '契約金額
                If isNumericWithMinus(txt_order_money.Text) <> 0 Then
                    message = message & "契約(受注)金額が正しくありません。" & vbCrLf
                End If

                '原価
                If isNumericWithMinus(txt_cost.Text) <> 0 Then
                    message = message & "原価が正しくありません。" & vbCrLf
                End If
            End If

            ''ステータスが引渡場合
            If cmb_status.Text = "引渡し" Then
                '引渡完了日
                If checkDate(cmb_delivery_year.Text, cmb_delivery_month.Text, cmb_delivery_day.Text) <> 0 Then
                    message = message & "引渡完了日が正しくありません。" & vbCrLf
                End If
            End If


            'メッセージが存在する場合
            If message <> "" Then
                ErrMsgDialog(message)
                Exit Sub
            Else
                ' result is reused for each database call in turn, while all_ok keeps any failure
                ' seen so far.
                Dim result As Integer
                Dim all_ok As Boolean = True

                'トランザクション開始
                Dim sqlex As New clsSQLEX
                ' Every write below uses this sqlex, so they commit or roll back together.
                sqlex.BeginTransaction()

                '見積期間
                Dim estimate_target_ym As String = ""
                If cmb_est_year.Text <> "" Then
                    ' The date becomes "Y-M-D" from the three combo texts, for example year Y,
                    ' month M, day D. It is joined only when a year is chosen and is otherwise an
                    ' empty string.
                    estimate_target_ym = cmb_est_year.Text & "-" & cmb_est_month.Text & "-" & cmb_est_day.Text
                End If

                '見積マスタ登録処理
                result = mdl_businessSQL.insertEstimate(sqlex, select_business_cd, txt_construction_name.Text, estimate_target_ym, "0", "", "", "", txt_mitsu_cost.Text, "", "", "", "")
                ' Only a return of exactly 1 counts as success. A failure does not stop the later
                ' calls; it only forces the rollback at the end.
                If result <> 1 Then all_ok = False

                ''ステータスが受注 or 引渡の場合
                If cmb_status.Text = "受注" Or cmb_status.Text = "引渡し" Then
                    '粗利計算
                    calcgross_margin()

                    ' calcgross_margin ran just above, so txt_gross_margin_money and
                    ' txt_gross_margin_rate hold values from the current cost and order amounts
                    ' when insertOrder reads them.
                    Dim order_date_ym As String = ""
                    If cmb_kei_year.Text <> "" Then
                        order_date_ym = cmb_kei_year.Text & "-" & cmb_kei_month.Text & "-" & cmb_kei_day.Text
                    End If

                    '受注マスタ登録処理
                    result = mdl_businessSQL.insertOrder(sqlex, select_business_cd, order_date_ym, "", "", "", "", "", "", "", "", "", "", "", "", txt_order_money.Text, txt_cost.Text, txt_gross_margin_money.Text, txt_gross_margin_rate.Text, "")
                    If result <> 1 Then all_ok = False
                End If

                ''ステータスが引渡の場合
                If cmb_status.Text = "引渡し" Then
                    Dim delivery_ym As String = ""
                    If cmb_delivery_year.Text <> "" Then
                        delivery_ym = cmb_delivery_year.Text & "-" & cmb_delivery_month.Text & "-" & cmb_delivery_day.Text
                    End If

                    '引渡完了日更新処理
                    result = mdl_businessSQL.changeDeliveryDate(sqlex, select_business_cd, delivery_ym)
                    If result <> 1 Then all_ok = False

                End If

                ' status defaults to 0, so any combo text not matched below makes changeStatus
                ' receive "0".
                Dim status As Integer
                'ステータスを折衝中にする
                If cmb_status.Text = "折衝中" Then
                    status = STATUS_NEGOTIATIONS
                    'ステータスを受注にする
                ElseIf cmb_status.Text = "受注" Then
                    status = STATUS_ORDER
                    'ステータスを引渡にする
                ElseIf cmb_status.Text = "引渡し" Then
                    status = STATUS_DELIVERY
                    'ステータスを逸注にする
                ElseIf cmb_status.Text = "逸注" Then
                    status = STATUS_CANCEL
                    'ステータスを中止にする
                ElseIf cmb_status.Text = "中止" Then
                    status = STATUS_STOP
                    'ステータスを延期にする
                ElseIf cmb_status.Text = "延期" Then
                    status = STATUS_DEFERMENT
                End If

                'ステータス更新処理
                result = mdl_businessSQL.changeStatus(sqlex, select_business_cd, CStr(status))
                If result <> 1 Then all_ok = False

                ' The results of all calls decide commit or rollback. On rollback a message is
                ' shown and the dialog stays open.
                If Not all_ok Then
                    'ロールバック
                    sqlex.RollbackTransaction()
                    ' After a rollback DialogResult is left unset, so the form stays open for
                    ' correction and retry.
                    ErrMsgDialog("登録に失敗しました。" & vbCrLf)
                Else
                    'コミット
                    sqlex.CommitTransaction()

                    Me.DialogResult = DialogResult.OK
                End If
            End If

        Catch ex As Exception
            Dim err_log As New clsLog
            err_log.outErrLog(ex.Message + vbCrLf + ex.StackTrace)
            'エラーが発生しました
            mdl_Err.ErrMsgDialog_2(getErrMsg("90001", ex))
            End
        End Try
    End Sub

    ''' <summary>
    ''' ステータス変更処理
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub cmb_status_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmb_status.SelectedIndexChanged
        ' These conditions mirror the validation in btn_regist_Click; changing one without the
        ' other lets disabled fields be validated or enabled fields be ignored.
        If cmb_status.Text = "受注" Or cmb_status.Text = "引渡し" Then
            cmb_kei_year.Enabled = True
            cmb_kei_month.Enabled = True
            cmb_kei_day.Enabled = True
            txt_order_money.Enabled = True
            txt_cost.Enabled = True
        Else
            cmb_kei_year.Enabled = False
            cmb_kei_month.Enabled = False
            cmb_kei_day.Enabled = False
            txt_order_money.Enabled = False
            txt_cost.Enabled = False
        End If

        ' Delivery fields are enabled only for 引渡し, which also implies that the contract fields
        ' were enabled above.
        If cmb_status.Text = "引渡し" Then
            cmb_delivery_year.Enabled = True
            cmb_delivery_month.Enabled = True
            cmb_delivery_day.Enabled = True
        Else
            cmb_delivery_year.Enabled = False
            cmb_delivery_month.Enabled = False
            cmb_delivery_day.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' 粗利計算処理
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub calcgross_margin()
        ' Both amounts default to 0, so a blank field counts as zero. For example, an order of
        ' 1000 with a blank cost gives a margin of 1000, and a blank order with a cost of 500
        ' gives -500.
        Dim tmp_cost As Integer
        Dim tmp_order_money As Integer
        Try
            ' The margin is recomputed when either field has text. With order 1000 and cost 700 it
            ' becomes "300".
            If txt_order_money.Text <> "" Or txt_cost.Text <> "" Then
                '契約金額がセットされていた場合
                If txt_order_money.Text <> "" Then tmp_order_money = CInt(txt_order_money.Text)
                '製品原価がセットされていた場合
                If txt_cost.Text <> "" Then tmp_cost = CInt(txt_cost.Text)
                '契約金額から製品・原価を引く
                txt_gross_margin_money.Text = CStr(tmp_order_money - tmp_cost)
            End If

            '粗利金額がセットされていてる && 契約金額がセットされていた場合
            If txt_gross_margin_money.Text <> "" And txt_order_money.Text <> "" Then
                '粗利金額と契約金額に0以外の場合
                If CInt(txt_gross_margin_money.Text) <> 0 And CInt(txt_order_money.Text) <> 0 Then
                    '粗利%
                    txt_gross_margin_rate.Text = ToHalfAdjust(CInt(txt_gross_margin_money.Text) / CInt(txt_order_money.Text) * 100, 1).ToString("#0.0")
                Else
                    ' A zero margin or a zero order amount gives "0.0". The zero-order check also
                    ' prevents a division by zero.
                    txt_gross_margin_rate.Text = "0.0"
                End If
            Else
                ' This covers a blank order amount, for example when only the cost is entered; the
                ' rate is then "0.0" even though a margin was computed.
                txt_gross_margin_rate.Text = "0.0"
            End If

            '契約金額と製品・原価がクリアされてた場合
            If txt_order_money.Text = "" And txt_cost.Text = "" Then
                ' When both inputs are blank, this runs last and clears both outputs, overriding
                ' the "0.0" set just above.
                txt_gross_margin_money.Text = ""
                txt_gross_margin_rate.Text = ""
            End If

        Catch ex As Exception
            ' Errors here, such as CInt on non-numeric text, are handled inside this method;
            ' because of the End below, btn_regist_Click never continues after them.
            Dim err_log As New clsLog
            err_log.outErrLog(ex.Message + vbCrLf + ex.StackTrace)
            'エラーが発生しました
            mdl_Err.ErrMsgDialog_2(getErrMsg("90001", ex))
            End
        End Try
    End Sub

End Class
