''' <summary>
''' Edits the order dates, payment schedule, order amount and cost for one business code, and hands
''' the results back through its public fields. The caller sets select_business_cd before the form
''' loads. Load fills the year lists and reads the matching record, or puts today into the order
''' date when there isn't exactly one record. Leaving either amount box, or pressing Register, runs
''' calcgross_margin to derive gross margin and rate. Register validates every field, copies dates,
''' margin and rate into the public fields, and closes with OK; Cancel closes with Cancel and copies
''' nothing.
''' </summary>
Public Class frm_order_info

    ' 受注年月日
    Public order_date As String
    ' 着工予定年月日
    Public construction_date As String
    ' 工事完了予定年月日
    Public completion_date As String
    ' 入金予定年月日１
    Public receipt_date_1 As String
    ' 入金予定年月日２
    Public receipt_date_2 As String
    ' 入金予定年月日３
    Public receipt_date_3 As String
    ' 入金予定年月日４
    Public receipt_date_4 As String
    ' 入金予定年月日５
    Public receipt_date_5 As String

    ' 粗利額
    Public gross_margin As String

    ' 粗利率
    Public gross_margin_rate As String

    ' 行選択事業CD
    Public select_business_cd As String

    ' 登録ボタン
    Private Sub btn_regist_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_regist.Click

        Try
            ' エラーメッセージ初期化
            Dim sErrMsg As String = ""

            ' 受注日必須チェック（年、月、日のいずれか）
            If cmb_order_year.Text = "" Or cmb_order_month.Text = "" Or cmb_order_day.Text = "" Then
                ' The first message is assigned rather than appended; every later check appends
                ' with += so that all problems are reported together in one dialog.
                sErrMsg = "受注日を入力してください。" & vbCrLf
            End If

            ' 受注日チェック
            If cmb_order_year.Text <> "" And cmb_order_month.Text <> "" And cmb_order_day.Text <> "" Then
                ' The date is only tested when all three parts are present, so a blank part
                ' produces just the "required" message above. IsDate parses the joined
                ' "year/month/day" text, so an impossible day such as February 30 fails here.
                If IsDate(cmb_order_year.Text & "/" & cmb_order_month.Text & "/" & cmb_order_day.Text) = False Then
                    sErrMsg += "受注日が正しくありません。" & vbCrLf
                End If
            End If

            ' 着工日チェック
            If checkDate(cmb_construction_year.Text, cmb_construction_month.Text, cmb_construction_day.Text) <> 0 Then
                ' checkDate and checkSuuji report success as 0, and any other result adds a
                ' message. The optional dates are only copied further down when all three parts
                ' are filled in.
                sErrMsg += "着工日が正しくありません。" & vbCrLf
            End If

            ' 工事完了予定日チェック
            If checkDate(cmb_completion_year.Text, cmb_completion_month.Text, cmb_completion_day.Text) <> 0 Then
                sErrMsg += "工事完了予定日が正しくありません。" & vbCrLf
            End If

            ' 入金予定日１チェック
            If checkDate(cmb_receipt_year_1.Text, cmb_receipt_month_1.Text, cmb_receipt_day_1.Text) <> 0 Then
                sErrMsg += "入金予定日１が正しくありません。" & vbCrLf
            End If

            ' 入金額１チェック
            If checkSuuji(txt_receipt_money_1.Text) <> 0 Then
                ' Receipt amounts go through checkSuuji, while order amount and cost below use
                ' isNumericWithMinus, the same check the LostFocus handlers use before
                ' calcgross_margin converts them with CInt.
                sErrMsg += "入金額１が正しくありません。" & vbCrLf
            End If

            ' 入金予定日２チェック
            If checkDate(cmb_receipt_year_2.Text, cmb_receipt_month_2.Text, cmb_receipt_day_2.Text) <> 0 Then
                sErrMsg += "入金予定日２が正しくありません。" & vbCrLf
            End If

            ' 入金額２チェック
            If checkSuuji(txt_receipt_money_2.Text) <> 0 Then
                sErrMsg += "入金額２が正しくありません。" & vbCrLf
            End If

            ' 入金予定日３チェック
            If checkDate(cmb_receipt_year_3.Text, cmb_receipt_month_3.Text, cmb_receipt_day_3.Text) <> 0 Then
                sErrMsg += "入金予定日３が正しくありません。" & vbCrLf
            End If

            ' 入金額３チェック
            If checkSuuji(txt_receipt_money_3.Text) <> 0 Then
                sErrMsg += "入金額３が正しくありません。" & vbCrLf
            End If

            ' 入金予定日４チェック
            If checkDate(cmb_receipt_year_4.Text, cmb_receipt_month_4.Text, cmb_receipt_day_4.Text) <> 0 Then
                sErrMsg += "入金予定日４が正しくありません。" & vbCrLf
            End If

            ' 入金額４チェック
            If checkSuuji(txt_receipt_money_4.Text) <> 0 Then
                sErrMsg += "入金額４が正しくありません。" & vbCrLf
            End If

            ' 入金予定日５チェック
            If checkDate(cmb_receipt_year_5.Text, cmb_receipt_month_5.Text, cmb_receipt_day_5.Text) <> 0 Then
                sErrMsg += "入金予定日５が正しくありません。" & vbCrLf
            End If

            ' 入金額５チェック
            If checkSuuji(txt_receipt_money_5.Text) <> 0 Then
                sErrMsg += "入金額５が正しくありません。" & vbCrLf
            End If

            ' 最終受注金額チェック
            If isNumericWithMinus(txt_order_money.Text) <> 0 Then
                ' Order amount and cost are checked again on Register because their LostFocus
                ' handlers only run when the focus actually leaves those boxes.
                sErrMsg += "最終受注金額が正しくありません。" & vbCrLf
            End If

            ' 原価チェック
            If isNumericWithMinus(txt_cost.Text) <> 0 Then
                sErrMsg += "原価が正しくありません。" & vbCrLf
            End If

            ' On any error nothing is written to the public fields and the form stays open so the
            ' user can correct the input.
            If sErrMsg <> "" Then
                ErrMsgDialog(sErrMsg)
                Exit Sub
            End If

            ' Always true at this point, since the error case has already exited.
            If sErrMsg = "" Then
                ' 引数を設定
                ' 受注日
                order_date = cmb_order_year.Text & "/" & cmb_order_month.Text & "/" & cmb_order_day.Text
                ' 着工予定年月日
                If cmb_construction_year.Text <> "" And cmb_construction_month.Text <> "" And cmb_construction_day.Text <> "" Then
                    ' When any of the three parts is blank, the field keeps its earlier value
                    ' (Nothing unless an earlier Register set it), so the caller cannot tell a
                    ' cleared date from an untouched one.
                    construction_date = cmb_construction_year.Text & "/" & cmb_construction_month.Text & "/" & cmb_construction_day.Text
                End If
                ' 工事完了予定年月日
                If cmb_completion_year.Text <> "" And cmb_completion_month.Text <> "" And cmb_completion_day.Text <> "" Then
                    completion_date = cmb_completion_year.Text & "/" & cmb_completion_month.Text & "/" & cmb_completion_day.Text
                End If
                ' 入金予定年月日１
                If cmb_receipt_year_1.Text <> "" And cmb_receipt_month_1.Text <> "" And cmb_receipt_day_1.Text <> "" Then
                    receipt_date_1 = cmb_receipt_year_1.Text & "/" & cmb_receipt_month_1.Text & "/" & cmb_receipt_day_1.Text
                End If
                ' 入金予定年月日２
                If cmb_receipt_year_2.Text <> "" And cmb_receipt_month_2.Text <> "" And cmb_receipt_day_2.Text <> "" Then
                    receipt_date_2 = cmb_receipt_year_2.Text & "/" & cmb_receipt_month_2.Text & "/" & cmb_receipt_day_2.Text
                End If
                ' 入金予定年月日３   
                If cmb_receipt_year_3.Text <> "" And cmb_receipt_month_3.Text <> "" And cmb_receipt_day_3.Text <> "" Then
                    receipt_date_3 = cmb_receipt_year_3.Text & "/" & cmb_receipt_month_3.Text & "/" & cmb_receipt_day_3.Text
                End If
                ' 入金予定年月日４
                If cmb_receipt_year_4.Text <> "" And cmb_receipt_month_4.Text <> "" And cmb_receipt_day_4.Text <> "" Then
                    receipt_date_4 = cmb_receipt_year_4.Text & "/" & cmb_receipt_month_4.Text & "/" & cmb_receipt_day_4.Text
                End If
                ' 入金予定年月日５
                If cmb_receipt_year_5.Text <> "" And cmb_receipt_month_5.Text <> "" And cmb_receipt_day_5.Text <> "" Then
                    receipt_date_5 = cmb_receipt_year_5.Text & "/" & cmb_receipt_month_5.Text & "/" & cmb_receipt_day_5.Text
                End If

                ' 粗利額計算
                calcgross_margin()
                gross_margin = txt_gross_margin_money.Text

                ' 粗利率
                gross_margin_rate = txt_gross_margin_rate.Text

                ' Setting DialogResult lets a caller using ShowDialog tell a confirmed
                ' registration from Cancel or from closing the window.
                Me.DialogResult = Windows.Forms.DialogResult.OK

                ' フォームを閉じる
                Me.Close()
            End If

        Catch ex As Exception
            ' Every handler in this form uses the same pattern: log the message and stack trace,
            ' show the 90001 error text, then End, which terminates the whole application rather
            ' than just this form.
            Dim clslog As New clsLog
            clslog.outErrLog(ex.Message & vbCrLf & ex.StackTrace)
            ErrMsgDialog_2(getErrMsg("90001", ex))
            End
        End Try
    End Sub

    ' キャンセルボタン
    Private Sub btn_cancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_cancel.Click
        Try
            ' Cancel leaves all public fields exactly as they were before the form was shown.
            Me.DialogResult = Windows.Forms.DialogResult.Cancel

            ' フォームを閉じる
            Me.Close()
        Catch ex As Exception
            Dim clslog As New clsLog
            clslog.outErrLog(ex.Message & vbCrLf & ex.StackTrace)
            ErrMsgDialog_2(getErrMsg("90001", ex))
            End
        End Try
    End Sub

    ' 起動時処理
    Private Sub frm_order_info_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load

        ' The year lists must be filled before splitDate sets the combo texts below. With no
        ' single matching record, only the order date is prefilled (with today) and every other
        ' field stays empty.
        Try

            Dim ds As DataSet

            Dim i As Integer

            ' Clearing first keeps the year lists from being duplicated if Load runs again on the
            ' same instance.
            cmb_order_year.Items.Clear()
            cmb_construction_year.Items.Clear()
            cmb_completion_year.Items.Clear()
            cmb_receipt_year_1.Items.Clear()
            cmb_receipt_year_2.Items.Clear()
            cmb_receipt_year_3.Items.Clear()
            cmb_receipt_year_4.Items.Clear()
            cmb_receipt_year_5.Items.Clear()

            ' Only the optional dates get a leading blank entry so the user can clear them; the
            ' order date is required and has no blank.
            cmb_construction_year.Items.Add("")
            cmb_completion_year.Items.Add("")
            cmb_receipt_year_1.Items.Add("")
            cmb_receipt_year_2.Items.Add("")
            cmb_receipt_year_3.Items.Add("")
            cmb_receipt_year_4.Items.Add("")
            cmb_receipt_year_5.Items.Add("")


            ' Years are listed newest first, from the current year plus ADD_YEAR down to
            ' START_YEAR; if START_YEAR is above that upper bound, the loop adds nothing.
            For i = Now.Year + ADD_YEAR To START_YEAR Step -1
                cmb_order_year.Items.Add(i)
                cmb_construction_year.Items.Add(i)
                cmb_completion_year.Items.Add(i)
                cmb_receipt_year_1.Items.Add(i)
                cmb_receipt_year_2.Items.Add(i)
                cmb_receipt_year_3.Items.Add(i)
                cmb_receipt_year_4.Items.Add(i)
                cmb_receipt_year_5.Items.Add(i)
            Next

            ' 事業マスタから対象事業CDに一致するレコードを取得する
            ds = selectOrderFromCd(select_business_cd)

            ' 対象事業CDデータが存在する場合、受注情報を表示する
            If ds.Tables(0).Rows.Count = 1 Then

                ' 受注年月日
                Dim p_order_date As String = convertDBNull(ds.Tables(0).Rows(0).Item("ORDER_DATE"))
                ' The combo Text properties are passed so splitDate can fill them; VB writes a
                ' property argument back only when the matching parameter is ByRef.
                splitDate(p_order_date, cmb_order_year.Text, cmb_order_month.Text, cmb_order_day.Text)

                ' 着工予定年月日
                Dim p_construction_date As String = convertDBNull(ds.Tables(0).Rows(0).Item("CONSTRUCTION_DATE"))
                splitDate(p_construction_date, cmb_construction_year.Text, cmb_construction_month.Text, cmb_construction_day.Text)

                ' 工事完了予定年月日
                Dim p_expected_completion_date As String = convertDBNull(ds.Tables(0).Rows(0).Item("EXPECTED_COMPLETION_DATE"))
                splitDate(p_expected_completion_date, cmb_completion_year.Text, cmb_completion_month.Text, cmb_completion_day.Text)

                ' 入金予定年月日１
                Dim p_expected_receipt_date_1 As String = convertDBNull(ds.Tables(0).Rows(0).Item("EXPECTED_RECEIPT_DATE_1"))
                splitDate(p_expected_receipt_date_1, cmb_receipt_year_1.Text, cmb_receipt_month_1.Text, cmb_receipt_day_1.Text)

                ' 入金予定年月日２
                Dim p_expected_receipt_date_2 As String = convertDBNull(ds.Tables(0).Rows(0).Item("EXPECTED_RECEIPT_DATE_2"))
                splitDate(p_expected_receipt_date_2, cmb_receipt_year_2.Text, cmb_receipt_month_2.Text, cmb_receipt_day_2.Text)

                ' 入金予定年月日３
                Dim p_expected_receipt_date_3 As String = convertDBNull(ds.Tables(0).Rows(0).Item("EXPECTED_RECEIPT_DATE_3"))
                splitDate(p_expected_receipt_date_3, cmb_receipt_year_3.Text, cmb_receipt_month_3.Text, cmb_receipt_day_3.Text)

                ' 入金予定年月日４
                Dim p_expected_receipt_date_4 As String = convertDBNull(ds.Tables(0).Rows(0).Item("EXPECTED_RECEIPT_DATE_4"))
                splitDate(p_expected_receipt_date_4, cmb_receipt_year_4.Text, cmb_receipt_month_4.Text, cmb_receipt_day_4.Text)

                ' 入金予定年月日５
                Dim p_expected_receipt_date_5 As String = convertDBNull(ds.Tables(0).Rows(0).Item("EXPECTED_RECEIPT_DATE_5"))
                splitDate(p_expected_receipt_date_5, cmb_receipt_year_5.Text, cmb_receipt_month_5.Text, cmb_receipt_day_5.Text)

                ' Amounts are shown exactly as stored, with convertDBNull handling null columns.
                ' They are not reformatted, so Register validates them in this same form.
                txt_receipt_money_1.Text = convertDBNull(ds.Tables(0).Rows(0).Item("RECEIPT_MONEY_1"))
                txt_receipt_money_2.Text = convertDBNull(ds.Tables(0).Rows(0).Item("RECEIPT_MONEY_2"))
                txt_receipt_money_3.Text = convertDBNull(ds.Tables(0).Rows(0).Item("RECEIPT_MONEY_3"))
                txt_receipt_money_4.Text = convertDBNull(ds.Tables(0).Rows(0).Item("RECEIPT_MONEY_4"))
                txt_receipt_money_5.Text = convertDBNull(ds.Tables(0).Rows(0).Item("RECEIPT_MONEY_5"))

                ' 最終受注金額
                txt_order_money.Text = convertDBNull(ds.Tables(0).Rows(0).Item("LAST_ORDER_MONEY"))
                ' 原価
                txt_cost.Text = convertDBNull(ds.Tables(0).Rows(0).Item("COST"))
                ' 粗利額
                txt_gross_margin_money.Text = convertDBNull(ds.Tables(0).Rows(0).Item("GROSS_MARGIN_MONEY"))
                ' 粗利率
                txt_gross_margin_rate.Text = convertDBNull(ds.Tables(0).Rows(0).Item("GROSS_MARGIN_RATE"))

                ' メモ
                txt_memo.Text = convertDBNull(ds.Tables(0).Rows(0).Item("MEMO"))

                '粗利額計算
                calcgross_margin()

            Else
                ' 対象事業CDデータが存在しない場合、現在の日付を受注日にセットする
                splitDate(Date.Now.Date, cmb_order_year.Text, cmb_order_month.Text, cmb_order_day.Text)

            End If

        Catch ex As Exception
            Dim clslog As New clsLog
            clslog.outErrLog(ex.Message & vbCrLf & ex.StackTrace)
            ErrMsgDialog_2(getErrMsg("90001", ex))
            End
        End Try
    End Sub

    ' 最終受注金額入力時
    Private Sub txt_order_money_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txt_order_money.LostFocus

        Try
            ' An invalid cost is cleared silently first, so that calcgross_margin below never
            ' hands non-numeric cost text to CInt.
            If isNumericWithMinus(txt_cost.Text) <> 0 Then
                txt_cost.Text = ""
            End If
            If isNumericWithMinus(txt_order_money.Text) <> 0 Then
                ' When the order amount itself is invalid, it is cleared and the calculation is
                ' skipped, so the margin boxes keep their previous values until the next
                ' recalculation.
                MsgBox("数値で入力してください。", MsgBoxStyle.Exclamation, "金額入力")
                txt_order_money.Text = ""
                Exit Sub
            End If

            ' 粗利額計算
            calcgross_margin()

        Catch ex As Exception
            Dim clslog As New clsLog
            clslog.outErrLog(ex.Message & vbCrLf & ex.StackTrace)
            ErrMsgDialog_2(getErrMsg("90001", ex))
            End
        End Try 
    End Sub

    ' 原価
    Private Sub txt_cost_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txt_cost.LostFocus
        Try
            ' Mirror of the order-amount handler: the other box is cleaned silently and this box
            ' is validated with a message.
            If isNumericWithMinus(txt_order_money.Text) <> 0 Then
                txt_order_money.Text = ""
            End If
            If isNumericWithMinus(txt_cost.Text) <> 0 Then
                MsgBox("数値で入力してください。", MsgBoxStyle.Exclamation, "金額入力")
                txt_cost.Text = ""
                Exit Sub
            End If

            ' 粗利額計算
            calcgross_margin()

        Catch ex As Exception
            Dim clslog As New clsLog
            clslog.outErrLog(ex.Message & vbCrLf & ex.StackTrace)
            ErrMsgDialog_2(getErrMsg("90001", ex))
            End
        End Try
    End Sub

    ' 粗利額と粗利率計算
    Private Sub calcgross_margin()

        ' The margin is order amount minus cost, with a blank box counting as 0. The rate is
        ' margin ÷ order amount × 100, shown with one decimal.
        Try
            ' Both start at 0, so a blank box contributes zero: order 1000 with a blank cost gives
            ' a margin of 1000.
            Dim cost As Integer
            Dim order_money As Integer

            ' When both boxes are blank, this block is skipped and the margin box keeps its old
            ' text; the final block below clears it.
            If txt_order_money.Text <> "" Or txt_cost.Text <> "" Then
                If txt_order_money.Text <> "" Then
                    order_money = CInt(txt_order_money.Text)
                End If

                If txt_cost.Text <> "" Then
                    cost = CInt(txt_cost.Text)
                End If

                ' 粗利額は、最終受注金額から原価を引いた額である
                txt_gross_margin_money.Text = CStr(order_money - cost)
            End If

            ' 粗利額が入力されている場合、粗利率の計算を行う
            If txt_gross_margin_money.Text <> "" And txt_order_money.Text <> "" Then
                ' 0以外の時：粗利額÷最終受注金額×100
                If CInt(txt_gross_margin_money.Text) <> 0 And CInt(txt_order_money.Text) <> 0 Then
                    ' Example: order 3000, cost 2000 gives a margin of 1000 and 1000 / 3000 * 100
                    ' = 33.33…, which is rounded by ToHalfAdjust to one place and formatted with
                    ' "#0.0" as "33.3".
                    txt_gross_margin_rate.Text = ToHalfAdjust(CInt(txt_gross_margin_money.Text) / CInt(txt_order_money.Text) * 100, 1).ToString("#0.0")
                    ' 粗利額がマイナスの場合、粗利率もマイナスになる
                    If CInt(txt_gross_margin_money.Text) < 0 Then
                        ' A negative order amount makes the ratio positive even though the margin
                        ' is negative. For example, order -1000 and cost 500 give a margin of
                        ' -1500 and a raw rate of 150.0, which this block turns into "-150.0".
                        If CDbl(txt_gross_margin_rate.Text) > 0 Then
                            txt_gross_margin_rate.Text = "-" & txt_gross_margin_rate.Text
                        End If
                    End If
                Else
                    ' 粗利額がマイナスの場合、粗利率は「-100.0」である
                    If CInt(txt_gross_margin_money.Text) < 0 Then
                        ' This branch is reached when the margin or the order amount is 0, where
                        ' dividing is avoided. Order 0 with cost 500 gives a margin of -500 and
                        ' "-100.0"; order 0 with cost -500 gives "100.0".
                        txt_gross_margin_rate.Text = "-100.0"
                    ElseIf CInt(txt_gross_margin_money.Text) = 0 Then
                        ' 粗利額が0の場合、粗利率は「0.0」である
                        txt_gross_margin_rate.Text = "0.0"
                    ElseIf CInt(txt_gross_margin_money.Text) > 0 Then
                        ' 粗利額がプラスの場合、粗利率は「100.0」である
                        txt_gross_margin_rate.Text = "100.0"
                    End If
                End If
            Else
                ' The rate falls to "0.0" when the order amount is blank, even if a cost alone has
                ' produced a margin; for example, a blank order with cost 500 shows a margin of
                ' -500 and a rate of 0.0.
                txt_gross_margin_rate.Text = "0.0"
            End If

            ' This must stay last, because the branches above may have written a rate from stale
            ' margin text when both inputs are blank.
            If txt_order_money.Text = "" And txt_cost.Text = "" Then
                txt_gross_margin_money.Text = ""
                txt_gross_margin_rate.Text = ""
            End If

        Catch ex As Exception
            ' CInt throws on text it cannot convert or on values outside the Integer range, and
            ' that exception ends the application through this handler.
            Dim clslog As New clsLog
            clslog.outErrLog(ex.Message & vbCrLf & ex.StackTrace)
            ErrMsgDialog_2(getErrMsg("90001", ex))
            End
        End Try
    End Sub

End Class
