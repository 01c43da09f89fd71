''' <summary>
''' Edits one estimate for the business identified by select_business_cd, which must be set before
''' the form loads because the Load handler queries with it. Loading fills the estimator combo and
''' three year combos, then either shows the stored estimate row or defaults the estimate date to
''' today. Leaving the estimate-money or cost box validates that box and recomputes margin amount
''' and rate through calcgross_margin. The register button validates every input, and only when
''' nothing fails does it copy the values into the public string fields and close with OK, so those
''' fields carry the result out. Every handler logs any unexpected exception, shows a message and
''' ends the whole application.
''' </summary>
Public Class frm_estimate

    ''' <summary>
    ''' Key passed to selectEstimate on load; the form never changes it.
    ''' </summary>
    Public select_business_cd As String
    '前処理

    '見積日
    Public estimate_date As String

    '見積担当
    Public estimator As String

    '見積担当Cd
    Public estimator_cd As String

    '受注予定日
    Public order_expected_date As String

    '工事完了予定日
    Public completion_expected_date As String

    '見積金額
    Public estimate_money As String

    '原価
    Public cost As String

    '粗利額
    Public gross_margin As String

    '粗利率
    Public gross_margin_rate As String

    'メモ
    Public memo As String


    ''' <summary>
    ''' Populates the controls in a fixed order: the estimator combo and year lists must exist
    ''' before the stored values are written into them.
    ''' </summary>
    Private Sub frm_estimate_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try

            '見積担当者コンボボックスの設定
            Me.cmb_estimator.DataSource = mdl_GetMasterData.getPersonList().Tables(0)
            Me.cmb_estimator.DisplayMember = "NAME"
            Me.cmb_estimator.ValueMember = "PERSON_CD"

            '年コンボボックスの設定
            Me.cmb_estimate_year.Items.Clear()
            Me.cmb_order_year.Items.Clear()
            Me.cmb_completion_year.Items.Clear()

            ' Years are listed newest first, from the current year plus ADD_YEAR down to
            ' START_YEAR inclusive; if START_YEAR is larger than the starting year the lists stay
            ' empty.
            Dim targetYear As Integer = Now.Year + ADD_YEAR
            Do Until targetYear < START_YEAR
                Me.cmb_estimate_year.Items.Add(targetYear)
                Me.cmb_order_year.Items.Add(targetYear)
                Me.cmb_completion_year.Items.Add(targetYear)
                targetYear -= 1
            Loop


            ' Only the first row is used; an empty result means a new estimate.
            Dim ds As DataSet = mdl_businessSQL.selectEstimate(select_business_cd)
            If ds.Tables(0).Rows.Count > 0 Then
                '工事名
                Me.txt_construction_name.Text = mdl_Common.convertDBNull(ds.Tables(0).Rows(0)("CONSTRUCTION_NAME"))


                '見積日を分割してコントロールへ設定
                mdl_Common.splitDate(mdl_Common.convertDBNull(ds.Tables(0).Rows(0)("ESTIMATE_DATE")), Me.cmb_estimate_year.Text, Me.cmb_estimate_month.Text, Me.cmb_estimate_day.Text)

                '見積担当者が削除済みであった場合に表示するため情報を取得
                Me.cmb_estimator.DataSource = mdl_GetMasterData.getPersonListAddName(mdl_Common.convertDBNull(ds.Tables(0).Rows(0)("ESTIMATOR"))).Tables(0)
                Me.cmb_estimator.DisplayMember = "NAME"
                Me.cmb_estimator.ValueMember = "PERSON_CD"
                ' Selection is made by display name, not by code, after the data source is rebound
                ' to the list that includes that name.
                Me.cmb_estimator.Text = mdl_Common.convertDBNull(ds.Tables(0).Rows(0)("ESTIMATOR"))

                '受注予定日を分割してコントロールへ設定
                mdl_Common.splitDate(mdl_Common.convertDBNull(ds.Tables(0).Rows(0)("ORDER_EXPECTED_DATE")), Me.cmb_order_year.Text, Me.cmb_order_month.Text, Me.cmb_order_day.Text)

                '工事完了予定日を分割してコントロールへ設定
                mdl_Common.splitDate(mdl_Common.convertDBNull(ds.Tables(0).Rows(0)("COMPLETION_EXPECTED_DATE")), Me.cmb_completion_year.Text, Me.cmb_completion_month.Text, Me.cmb_completion_day.Text)

                '見積金額
                Me.txt_estimate_money.Text = mdl_Common.convertDBNull(ds.Tables(0).Rows(0)("ESTIMATE_MONEY"))

                '原価
                Me.txt_cost.Text = mdl_Common.convertDBNull(ds.Tables(0).Rows(0)("COST"))

                '粗利額
                Me.txt_gross_margin.Text = mdl_Common.convertDBNull(ds.Tables(0).Rows(0)("GROSS_MARGIN"))

                '粗利率
                Me.txt_gross_margin_rate.Text = mdl_Common.convertDBNull(ds.Tables(0).Rows(0)("GROSS_MARGIN_RATE"))

                'メモ
                Me.txt_memo.Text = mdl_Common.convertDBNull(ds.Tables(0).Rows(0)("MEMO"))

                ''粗利額、粗利率計算
                calcgross_margin()
            Else
                ' Today's date converted to a string, so splitDate splits it the same way as a
                ' stored date.
                Dim sysdate As String = Now.Date
                '見積日を分割してコントロールへ設定
                mdl_Common.splitDate(sysdate, Me.cmb_estimate_year.Text, Me.cmb_estimate_month.Text, Me.cmb_estimate_day.Text)
            End If


        Catch ex As Exception
            '予期せぬ例外が発生した場合
            '例外情報の書き出し
            Dim log As New clsLog
            ' The message and stack trace are joined with CR LF into one log entry.
            log.outErrLog(ex.Message & Chr(13) & Chr(10) & ex.StackTrace)

            '例外メッセージ表示
            mdl_Err.ErrMsgDialog_2(mdl_Common.getErrMsg("90001", ex))

            'アプリケーション終了
            End
        End Try


    End Sub

    Private Sub btn_cancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_cancel.Click
        '取消しのためフォームクローズ
        Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
        ' The caller sees Cancel and the public fields stay as they were.
        Me.Close()

    End Sub

    ''' <summary>
    ''' Validates everything first and shows all failures together in one dialog; nothing is copied
    ''' out unless every check passes.
    ''' </summary>
    Private Sub btn_regist_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_regist.Click
        Try
            'エラーメッセージの初期化
            Dim commentstr As String = ""

            '【入力チェック】
            '工事名（未入力チェック）
            If Me.txt_construction_name.Text = "" Then
                ' Plain assignment is safe here because this is the first check; later checks
                ' append.
                commentstr = "工事名を入力してください。" & Chr(13) & Chr(10)
            End If

            '見積日（未入力チェック、日付チェック）
            If Me.cmb_estimate_year.Text = "" Or Me.cmb_estimate_month.Text = "" Or Me.cmb_estimate_day.Text = "" Then
                commentstr += "見積日を入力してください。" & Chr(13) & Chr(10)
            End If

            ' Runs even when a part is blank, so an empty estimate date may report both a missing
            ' and an invalid date.
            If mdl_Common.checkDate(Me.cmb_estimate_year.Text, Me.cmb_estimate_month.Text, Me.cmb_estimate_day.Text) <> 0 Then
                commentstr += "見積日が正しくありません。" & Chr(13) & Chr(10)
            End If


            '受注予定日（日付チェック）
            If mdl_Common.checkDate(Me.cmb_order_year.Text, Me.cmb_order_month.Text, Me.cmb_order_day.Text) <> 0 Then
                commentstr += "受注日が正しくありません。" & Chr(13) & Chr(10)
            End If

            '工事完了予定日（日付チェック）
            If mdl_Common.checkDate(Me.cmb_completion_year.Text, Me.cmb_completion_month.Text, Me.cmb_completion_day.Text) <> 0 Then
                commentstr += "工事完了予定日が正しくありません。" & Chr(13) & Chr(10)
            End If

            '見積金額（数字チェック）
            If mdl_Common.checkSuuji(Me.txt_estimate_money.Text) <> 0 Then
                commentstr += "見積金額が正しくありません。" & Chr(13) & Chr(10)
            End If

            '原価（数字チェック(マイナス入力可)）
            If mdl_Common.isNumericWithMinus(Me.txt_cost.Text) <> 0 Then
                commentstr += "原価が正しくありません。" & Chr(13) & Chr(10)
            End If

            'エラーメッセージを表示し、初期画面へ戻る
            If commentstr <> "" Then
                '入力チェックエラー
                mdl_Err.ErrMsgDialog(commentstr)
                ' Leaves the dialog open so the user can correct the input.
                Exit Sub
            End If

            'フォームの値を抽出
            '見積日
            estimate_date = Me.cmb_estimate_year.Text & "/" & Me.cmb_estimate_month.Text & "/" & Me.cmb_estimate_day.Text

            '見積担当
            estimator = Me.cmb_estimator.Text

            '見積担当Cd
            estimator_cd = Me.cmb_estimator.SelectedValue

            '受注予定日
            If Me.cmb_order_year.Text <> "" And Me.cmb_order_month.Text <> "" And Me.cmb_order_day.Text <> "" Then
                ' A date is stored only when all three parts are filled; any blank part yields an
                ' empty string.
                order_expected_date = Me.cmb_order_year.Text & "/" & Me.cmb_order_month.Text & "/" & Me.cmb_order_day.Text
            Else
                order_expected_date = ""
            End If

            '工事完了予定日
            If Me.cmb_completion_year.Text <> "" And Me.cmb_completion_month.Text <> "" And Me.cmb_completion_day.Text <> "" Then
                completion_expected_date = Me.cmb_completion_year.Text & "/" & Me.cmb_completion_month.Text & "/" & Me.cmb_completion_day.Text
            Else
                completion_expected_date = ""
            End If

            ''粗利額、粗利率計算
            calcgross_margin()

            '見積金額
            estimate_money = Me.txt_estimate_money.Text

            '原価
            cost = Me.txt_cost.Text

            '粗利額
            gross_margin = Me.txt_gross_margin.Text

            '粗利率
            gross_margin_rate = Me.txt_gross_margin_rate.Text

            'メモ
            memo = Me.txt_memo.Text


            '前画面へ戻り、グリッドにデータをセット
            Me.DialogResult = System.Windows.Forms.DialogResult.OK
            Me.Close()


        Catch ex As Exception
            '予期せぬ例外が発生した場合
            '例外情報の書き出し
            Dim log As New clsLog
            log.outErrLog(ex.Message & Chr(13) & Chr(10) & ex.StackTrace)

            '例外メッセージ表示
            mdl_Err.ErrMsgDialog_2(mdl_Common.getErrMsg("90001", ex))

            'アプリケーション終了
            End
        End Try
    End Sub

    Private Sub txt_estimate_money_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txt_estimate_money.LostFocus
        '【粗利額、粗利率自動計算】
        Try
            ' An invalid cost is cleared without a message so the calculation below treats it as
            ' empty instead of failing on it.
            If mdl_Common.isNumericWithMinus(Me.txt_cost.Text) <> 0 Then
                Me.txt_cost.Text = ""
            End If


            ' Invalid money is reported and blanked; skipping the calculation leaves the margin
            ' fields unchanged.
            If mdl_Common.checkSuuji(Me.txt_estimate_money.Text) <> 0 Then
                '初期表示に戻さないと再度計算されてしまう
                mdl_Err.ErrMsgDialog("見積金額が正しくありません。")
                Me.txt_estimate_money.Text = ""
                Exit Sub
            End If


            ''粗利額、粗利率計算
            calcgross_margin()


        Catch ex As Exception
            '予期せぬ例外が発生した場合
            '例外情報の書き出し
            Dim log As New clsLog
            log.outErrLog(ex.Message & Chr(13) & Chr(10) & ex.StackTrace)

            '例外メッセージ表示
            mdl_Err.ErrMsgDialog_2(mdl_Common.getErrMsg("90001", ex))

            'アプリケーション終了
            End
        End Try
    End Sub

    Private Sub txt_cost_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txt_cost.LostFocus
        '【粗利額、粗利率自動計算】
        Try

            ' Mirror of the money handler: invalid money is silently blanked and only the cost box
            ' gets an error message.
            If mdl_Common.checkSuuji(Me.txt_estimate_money.Text) <> 0 Then
                Me.txt_estimate_money.Text = ""
            End If

            If mdl_Common.isNumericWithMinus(Me.txt_cost.Text) <> 0 Then
                '初期表示に戻さないと再度計算されてしまう
                mdl_Err.ErrMsgDialog("原価が正しくありません。")
                Me.txt_cost.Text = ""
                Exit Sub
            End If

            ''粗利額、粗利率計算
            calcgross_margin()


        Catch ex As Exception
            '予期せぬ例外が発生した場合
            '例外情報の書き出し
            Dim log As New clsLog
            log.outErrLog(ex.Message & Chr(13) & Chr(10) & ex.StackTrace)

            '例外メッセージ表示
            mdl_Err.ErrMsgDialog_2(mdl_Common.getErrMsg("90001", ex))

            'アプリケーション終了
            End
        End Try
    End Sub

    ''' <summary>
    ''' Derives margin amount and rate from the money and cost boxes; callers validate or blank
    ''' those boxes first because the text is converted to Integer.
    ''' </summary>
    Private Sub calcgross_margin()
        '粗利額、粗利率計算
        Try
            Dim cost As Integer
            Dim estimate_money As Integer
            Dim rate As Double

            ' A blank box counts as zero when the other is filled: money 1000 with cost blank
            ' gives margin 1000, and money blank with cost 500 gives -500.
            If Me.txt_estimate_money.Text <> "" Or Me.txt_cost.Text <> "" Then


                If Me.txt_estimate_money.Text <> "" Then
                    estimate_money = Me.txt_estimate_money.Text
                End If

                If Me.txt_cost.Text <> "" Then
                    cost = Me.txt_cost.Text
                End If

                '粗利額
                Me.txt_gross_margin.Text = estimate_money - cost


            End If

            ' A rate needs both a margin and an estimate amount; without money the rate is "0.0".
            If Me.txt_gross_margin.Text <> "" And Me.txt_estimate_money.Text <> "" Then

                ' A zero margin or zero money yields "0.0"; the zero-money check also keeps the
                ' division from running with a zero divisor.
                If CInt(Me.txt_gross_margin.Text) <> 0 And CInt(Me.txt_estimate_money.Text) <> 0 Then
                    ' Rate is margin divided by money times 100, rounded by ToHalfAdjust to one
                    ' decimal: 250 / 1000 * 100 = 25, displayed "25.0".
                    rate = mdl_Common.ToHalfAdjust(CInt(Me.txt_gross_margin.Text) / CInt(Me.txt_estimate_money.Text) * 100, 1)
                    '2014.06.27 stringへ変換してから表示を設定
                    Me.txt_gross_margin_rate.Text = rate.ToString("#0.0")
                Else
                    Me.txt_gross_margin_rate.Text = "0.0"
                End If

            Else
                Me.txt_gross_margin_rate.Text = "0.0"
            End If


            '2015/01/29 見積金額、原価に入力なし時に粗利額をクリア
            If Me.txt_estimate_money.Text = "" And Me.txt_cost.Text = "" Then
                Me.txt_gross_margin.Text = ""
                Me.txt_gross_margin_rate.Text = ""
            End If


        Catch ex As Exception
            '予期せぬ例外が発生した場合
            '例外情報の書き出し
            Dim log As New clsLog
            log.outErrLog(ex.Message & Chr(13) & Chr(10) & ex.StackTrace)

            '例外メッセージ表示
            mdl_Err.ErrMsgDialog_2(mdl_Common.getErrMsg("90001", ex))

            'アプリケーション終了
            End
        End Try

    End Sub


End Class
