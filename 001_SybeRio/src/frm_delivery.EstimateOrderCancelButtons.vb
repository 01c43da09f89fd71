' Buttons on the delivery form open an estimate dialog or an order-info dialog for the case code
' held in select_business_cd, and a third button closes the form with a Cancel result. When either
' dialog returns OK, the handler opens a clsSQLEX transaction and re-reads the stored record for
' the case to choose between an update and an insert. It passes the dialog's values to that call
' and commits only when the call returns 1, otherwise it rolls back. Only after a commit are the
' labels on this form refreshed, with money and rate values reformatted for display. Any exception
' is logged, shown with message code "90001", and then ends the whole application.
Partial Public Class frm_delivery
    Inherits System.Windows.Forms.Form

    ''' -------------------------------------------------------------------------------------------
    ''' <summary>
    ''' 見積ボタンをクリック
    ''' </summary>
    ''' <param name="sender">イベント発信元</param>
    ''' <param name="e">イベント引数</param>
    ''' -------------------------------------------------------------------------------------------
    Private Sub btn_estimate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_estimate.Click

        ' Every failure in this handler, from the dialog, the query or the write, goes to the
        ' Catch below, which ends the application rather than returning to the form.
        Try

            '----------------------------------------------
            ' 見積画面呼び出し
            '----------------------------------------------

            '見積画面のインスタンス
            Dim f_estimate As New frm_estimate
            ' The dialog gets the same case code as this form, so the estimate it edits and the
            ' row written below refer to one case.
            f_estimate.select_business_cd = Me.select_business_cd   '案件コード

            '画面表示
            If f_estimate.ShowDialog() = DialogResult.OK Then

                '----------------------------------------------
                ' DB更新
                '----------------------------------------------
                Dim cls As New clsSQLEX
                ' Success is judged only by this value being exactly 1; any other return rolls the
                ' transaction back.
                Dim iResult As Integer
                ' The transaction is opened before the choice between update and insert, and the
                ' same cls object is handed to whichever write runs so that the commit or rollback
                ' below covers it.
                Call cls.BeginTransaction()

                '最新を取得
                Dim ds_estimate As DataSet
                ' A row count of exactly one goes to the update; any other count, including zero,
                ' goes to the insert.
                ds_estimate = selectEstimate(Me.select_business_cd)

                '更新or追加
                If ds_estimate.Tables(0).Rows.Count = 1 Then
                    '更新
                    iResult = updateEstimate(cls, _
                                       Me.select_business_cd, _
                                       f_estimate.txt_construction_name.Text, _
                                       f_estimate.estimate_date, _
                                       f_estimate.estimator_cd, _
                                       f_estimate.estimator, _
                                       f_estimate.order_expected_date, _
                                       f_estimate.completion_expected_date, _
                                       f_estimate.estimate_money, _
                                       f_estimate.cost, _
                                       f_estimate.gross_margin, _
                                       f_estimate.gross_margin_rate, _
                                       f_estimate.memo)
                Else
                    '新規追加
                    iResult = insertEstimate(cls, _
                                       Me.select_business_cd, _
                                       f_estimate.txt_construction_name.Text, _
                                       f_estimate.estimate_date, _
                                       f_estimate.estimator_cd, _
                                       f_estimate.estimator, _
                                       f_estimate.order_expected_date, _
                                       f_estimate.completion_expected_date, _
                                       f_estimate.estimate_money, _
                                       f_estimate.cost, _
                                       f_estimate.gross_margin, _
                                       f_estimate.gross_margin_rate, _
                                       f_estimate.memo)
                End If

                '結果チェック
                If iResult <> 1 Then
                    ' On rollback the labels are not touched, so the form keeps showing the values
                    ' that were there before the dialog opened.
                    cls.RollbackTransaction()
                Else
                    ' The commit comes before the labels are refreshed, so the screen only shows
                    ' values that were written without error.
                    cls.CommitTransaction()

                    '----------------------------------------------
                    ' 画面反映
                    '----------------------------------------------
                    Me.lbl_estimator.Text = f_estimate.estimator                                      '見積者名
                    Me.lbl_estimator.Text = f_estimate.estimator                                      '見積者名
                    ' Dates are copied as the dialog holds them, while the three money values
                    ' below go through formatMoney.
                    Me.lbl_estimate_date.Text = f_estimate.estimate_date                              '見積日
                    Me.lbl_estimate_money.Text = formatMoney(f_estimate.estimate_money)               '見積金額
                    Me.lbl_estimate_cost.Text = formatMoney(f_estimate.cost)                          '見積原価
                    Me.lbl_estimate_gross_margin.Text = formatMoney(f_estimate.gross_margin)          '見積粗利益
                    ' An empty rate is shown as a blank label, which keeps the empty string away
                    ' from the Double conversion in the Else branch.
                    If f_estimate.gross_margin_rate = "" Then                                         '見積粗利益率
                        Me.lbl_estimate_gross_margin_rate.Text = ""
                    Else
                        Dim dRate As Double = 0
                        ' The rate is converted implicitly to Double, and "#0.0" keeps one decimal
                        ' and at least one leading digit: "35.56" shows as "35.6%", "0.5" as
                        ' "0.5%" and "8" as "8.0%".
                        dRate = f_estimate.gross_margin_rate
                        Me.lbl_estimate_gross_margin_rate.Text = dRate.ToString("#0.0") & "%"
                    End If
                    Me.lbl_order_expected_date.Text = f_estimate.order_expected_date                  '受注予定日
                    Me.lbl_completion_expected_date.Text = f_estimate.completion_expected_date        '完工予定日
                    Me.txt_estimate_memo.Text = f_estimate.memo                                       '見積備考
                End If

            End If

            ' A form shown with ShowDialog is not disposed when it closes, so it is released here
            ' on every path that gets this far, whether the dialog returned OK or not.
            f_estimate.Dispose()

        Catch ex As Exception
            '----------------------------------------------
            '例外発生時エラーログ処理
            '----------------------------------------------
            Dim clsErrLog As New clsLog
            ' Message and stack trace go to the log before the dialog, so the details are kept
            ' even though the application ends right after.
            clsErrLog.outErrLog(ex.Message & vbCrLf & ex.StackTrace)
            ' After the message dialog, End stops the process at once, so no code after this
            ' handler runs and this form is never shown again.
            ErrMsgDialog_2(getErrMsg("90001", ex))
            'アプリケーション強制終了
            End
        End Try
    End Sub
    ''' -------------------------------------------------------------------------------------------
    ''' <summary>
    ''' 受注ボタンをクリック
    ''' </summary>
    ''' <param name="sender">イベント発信元</param>
    ''' <param name="e">イベント引数</param>
    ''' -------------------------------------------------------------------------------------------
    Private Sub btn_order_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_order.Click

        ' Exceptions get the same treatment as in the estimate handler: log, message "90001", then
        ' End.
        Try

            '----------------------------------------------
            ' 受注情報画面呼び出し
            '----------------------------------------------
            '受注情報画面のインスタンス
            Dim f_order_info As New frm_order_info
            ' The order dialog receives the case code of this form, so the order it edits and the
            ' row written below belong to the same case.
            f_order_info.select_business_cd = Me.select_business_cd   '案件コード

            '画面表示
            If f_order_info.ShowDialog() = DialogResult.OK Then

                '最新を取得
                Dim ds_order_info As DataSet
                ' The stored order for the case is read before the transaction opens, and its row
                ' count alone decides which write runs.
                ds_order_info = selectOrderFromCd(Me.select_business_cd)

                '----------------------------------------------
                ' DB更新
                '----------------------------------------------

                Dim cls As New clsSQLEX
                ' This stays at its default of 0 when no branch below assigns it.
                Dim iResult As Integer
                ' A count of 1 updates, a count of 0 inserts, and any other count runs neither, so
                ' iResult stays 0 and the check below rolls back.
                Call cls.BeginTransaction()

                '更新or追加
                If ds_order_info.Tables(0).Rows.Count = 1 Then
                    '更新
                    iResult = updateOrder(cls, _
                                          Me.select_business_cd, _
                                          f_order_info.order_date, _
                                          f_order_info.construction_date, _
                                          f_order_info.completion_date, _
                                          f_order_info.receipt_date_1, _
                                          f_order_info.receipt_date_2, _
                                          f_order_info.receipt_date_3, _
                                          f_order_info.receipt_date_4, _
                                          f_order_info.receipt_date_5, _
                                          f_order_info.txt_receipt_money_1.Text, _
                                          f_order_info.txt_receipt_money_2.Text, _
                                          f_order_info.txt_receipt_money_3.Text, _
                                          f_order_info.txt_receipt_money_4.Text, _
                                          f_order_info.txt_receipt_money_5.Text, _
                                          f_order_info.txt_order_money.Text, _
                                          f_order_info.txt_cost.Text, _
                                          f_order_info.gross_margin, _
                                          f_order_info.gross_margin_rate, _
                                          f_order_info.txt_memo.Text)
                ElseIf ds_order_info.Tables(0).Rows.Count = 0 Then
                    '新規追加
                    iResult = insertOrder(cls, _
                                          Me.select_business_cd, _
                                          f_order_info.order_date, _
                                          f_order_info.construction_date, _
                                          f_order_info.completion_date, _
                                          f_order_info.receipt_date_1, _
                                          f_order_info.receipt_date_2, _
                                          f_order_info.receipt_date_3, _
                                          f_order_info.receipt_date_4, _
                                          f_order_info.receipt_date_5, _
                                          f_order_info.txt_receipt_money_1.Text, _
                                          f_order_info.txt_receipt_money_2.Text, _
                                          f_order_info.txt_receipt_money_3.Text, _
                                          f_order_info.txt_receipt_money_4.Text, _
                                          f_order_info.txt_receipt_money_5.Text, _
                                          f_order_info.txt_order_money.Text, _
                                          f_order_info.txt_cost.Text, _
                                          f_order_info.gross_margin, _
                                          f_order_info.gross_margin_rate, _
                                          f_order_info.txt_memo.Text)
                End If

                '結果チェック
                If iResult = 1 Then
                    ' The commit happens before the screen is refreshed, so the labels below only
                    ' change when the write returned 1.
                    cls.CommitTransaction()

                    '----------------------------------------------
                    '  画面反映
                    '----------------------------------------------

                    '受注状況

                    Me.lbl_order_date.Text = f_order_info.order_date                                '受注登録日
                    ' All six dates, up to the fifth planned receipt date, are copied unformatted
                    ' from the dialog's properties.
                    Me.lbl_construction_date.Text = f_order_info.construction_date                  '施工予定日
                    Me.lbl_order_expected_completion_date.Text = f_order_info.completion_date       '完工予定日
                    Me.lbl_order_expected_receipt_date_1.Text = f_order_info.receipt_date_1         '入金予定日①
                    Me.lbl_order_expected_receipt_date_2.Text = f_order_info.receipt_date_2         '入金予定日②
                    Me.lbl_order_expected_receipt_date_3.Text = f_order_info.receipt_date_3         '入金予定日③
                    Me.lbl_order_expected_receipt_date_4.Text = f_order_info.receipt_date_4         '入金予定日④
                    Me.lbl_order_expected_receipt_date_5.Text = f_order_info.receipt_date_5         '入金予定日⑤
                    ' Each money label first takes the dialog's raw text and is then rewritten in
                    ' place through formatMoney, so the label holds the formatted amount.
                    Me.lbl_receipt_money_1.Text = f_order_info.txt_receipt_money_1.Text             '入金金額①
                    Me.lbl_receipt_money_1.Text = formatMoney(Me.lbl_receipt_money_1.Text)
                    Me.lbl_receipt_money_2.Text = f_order_info.txt_receipt_money_2.Text             '入金金額②
                    Me.lbl_receipt_money_2.Text = formatMoney(Me.lbl_receipt_money_2.Text)
                    Me.lbl_receipt_money_3.Text = f_order_info.txt_receipt_money_3.Text             '入金金額③
                    Me.lbl_receipt_money_3.Text = formatMoney(Me.lbl_receipt_money_3.Text)
                    Me.lbl_receipt_money_4.Text = f_order_info.txt_receipt_money_4.Text             '入金金額④
                    Me.lbl_receipt_money_4.Text = formatMoney(Me.lbl_receipt_money_4.Text)
                    Me.lbl_receipt_money_5.Text = f_order_info.txt_receipt_money_5.Text             '入金金額⑤
                    Me.lbl_receipt_money_5.Text = formatMoney(Me.lbl_receipt_money_5.Text)
                    ' The final order amount comes from the dialog's text box, the same value that
                    ' was passed to the write above.
                    Me.lbl_last_order_money.Text = f_order_info.txt_order_money.Text                '最終受注金額
                    Me.lbl_last_order_money.Text = formatMoney(Me.lbl_last_order_money.Text)
                    Me.lbl_order_cost.Text = f_order_info.txt_cost.Text                             '最終原価
                    Me.lbl_order_cost.Text = formatMoney(Me.lbl_order_cost.Text)
                    ' This label reads the dialog's gross margin text box, while the write above
                    ' was given the dialog's gross_margin property.
                    Me.lbl_order_gross_margin_money.Text = f_order_info.txt_gross_margin_money.Text '最終粗利額
                    Me.lbl_order_gross_margin_money.Text = formatMoney(Me.lbl_order_gross_margin_money.Text)
                    ' An empty rate text box leaves the label blank and skips the Double
                    ' conversion.
                    If f_order_info.txt_gross_margin_rate.Text = "" Then                            '最終粗利率
                        Me.lbl_order_gross_margin_rate.Text = ""
                    Else
                        Dim dRate As Double = 0
                        ' The text box value is converted implicitly to Double and shown with one
                        ' decimal, so "35.56" becomes "35.6%".
                        dRate = f_order_info.txt_gross_margin_rate.Text
                        Me.lbl_order_gross_margin_rate.Text = dRate.ToString("#0.0") & "%"
                    End If
                    ' The memo is copied unchanged into this form's order memo box.
                    Me.txt_order_memo.Text = f_order_info.txt_memo.Text                          '受注情報備考
                Else
                    ' On a failed or skipped write the transaction is rolled back and the order
                    ' labels keep their previous values.
                    cls.RollbackTransaction()
                End If
            End If

            ' The dialog is disposed here because ShowDialog does not release it on close; this
            ' line runs whether it returned OK or not.
            f_order_info.Dispose()

        Catch ex As Exception
            '例外発生時エラーログ処理
            Dim clsErrLog As New clsLog
            ' The full stack trace goes to the log first, since the process ends right after the
            ' message is shown.
            clsErrLog.outErrLog(ex.Message & vbCrLf & ex.StackTrace)
            ErrMsgDialog_2(getErrMsg("90001", ex))
            'アプリケーション強制終了
            End
        End Try
    End Sub

    ''' -------------------------------------------------------------------------------------------
    ''' <summary>
    ''' キャンセルボタンをクリック
    ''' </summary>
    ''' <param name="sender">イベント発信元</param>
    ''' <param name="e">イベント引数</param>
    ''' -------------------------------------------------------------------------------------------
    Private Sub btn_cancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_cancel.Click

        '画面表示キャンセル
        Me.DialogResult = DialogResult.Cancel
        ' The Cancel result is set before Close, so a caller that opened this form with ShowDialog
        ' gets Cancel back.
        Me.Close()

    End Sub

End Class
