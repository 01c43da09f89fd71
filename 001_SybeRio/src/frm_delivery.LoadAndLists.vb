' Loads one business record's delivery screen and saves its changes. On load it fills the person
' and year lists, then copies the business, estimate, order and delivery rows for
' select_business_cd into labels and combos, and binds the appliance and trader grids. Registering
' validates the inputs, then writes the status, people and accepted date in one clsSQLEX
' transaction, adding the delivery date and memo for status 3, and closes the form with
' DialogResult.OK. Appliance and trader rows are added or edited through modal dialogs; each write
' is committed only when exactly one row is affected, and the grid is then reloaded through
' refresh_appliance or refresh_trader.
Partial Public Class frm_delivery
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Every query below is keyed by select_business_cd, so the caller must set it before the form
    ''' is first shown and this Load event fires.
    ''' </summary>
    Private Sub frm_delivery_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Try

            '受付担当者アイテム
            Me.cmb_receptionist.DataSource = getPersonList.Tables(0)
            ' SelectedValue later yields PERSON_CD from this ValueMember, and btn_regist_Click
            ' passes that value to updateInquiryDelivery.
            Me.cmb_receptionist.DisplayMember = "NAME"
            Me.cmb_receptionist.ValueMember = "PERSON_CD"

            '営業担当者アイテム
            Me.cmb_salesman.DataSource = getPersonList.Tables(0)
            ' Both combos start from the general person list and may be rebound below once the
            ' business row has been read.
            Me.cmb_salesman.DisplayMember = "NAME"
            Me.cmb_salesman.ValueMember = "PERSON_CD"

            '年コンボボックス
            cmb_accepted_year.Items.Clear()
            ' Both year lists are cleared first so that the descending fill below does not
            ' duplicate items.
            cmb_delivery_year.Items.Clear()
            '5年後から
            Dim nowYear As Integer = Now.Year + ADD_YEAR
            '1900年まで
            Do Until nowYear < START_YEAR
                ' Years are added newest first. If Now.Year + ADD_YEAR is Y, the items run Y, Y-1,
                ' and so on down to START_YEAR inclusive, because the loop stops only once the
                ' value drops below START_YEAR; if Y is already below START_YEAR, the lists stay
                ' empty.
                cmb_accepted_year.Items.Add(nowYear)
                ' The delivery year list gets the same items, in the same order, as the accepted
                ' year list.
                cmb_delivery_year.Items.Add(nowYear)
                '年を1ずつ減らす
                nowYear = nowYear - 1
            Loop

            ' Month and day default to today and are zero-padded to two digits, e.g. month 3
            ' becomes "03" while 11 stays "11"; these defaults are overwritten below when the
            ' business row is found.
            If Now.Month < 10 Then
                cmb_accepted_month.Text = "0" & Now.Month
            Else
                cmb_accepted_month.Text = Now.Month
            End If
            ' The day gets the same padding, e.g. 7 becomes "07".
            If Now.Day < 10 Then
                cmb_accepted_day.Text = "0" & Now.Day
            Else
                cmb_accepted_day.Text = Now.Day
            End If


            ' btn_regist_Click maps this text back to a code through getStatusCode.
            cmb_status.Text = "引渡し"


            'データセット構造体
            Dim ds As DataSet

            ' The business row is used only when exactly one row comes back; a Nothing result, or
            ' zero or several rows, leave the defaults set above in place.
            ds = selectBusiness(select_business_cd)
            If Not ds Is Nothing Then
                If ds.Tables(0).Rows.Count = 1 Then
                    '受付担当者アイテム
                    Me.cmb_receptionist.DataSource = getPersonListAddCd(convertDBNull_int(ds.Tables(0).Rows(0).Item("RECEPTIONIST_CD"))).Tables(0)
                    ' Rebinding replaces the general list from above, so the display and value
                    ' members are set again for the new table before the stored name is assigned
                    ' to Text.
                    Me.cmb_receptionist.DisplayMember = "NAME"
                    Me.cmb_receptionist.ValueMember = "PERSON_CD"
                    '受付担当者デフォルトセット
                    Me.cmb_receptionist.Text = convertDBNull(ds.Tables(0).Rows(0).Item("RECEPTIONIST_NAME"))

                    '営業担当者アイテム
                    Me.cmb_salesman.DataSource = getPersonListAddCd(convertDBNull_int(ds.Tables(0).Rows(0).Item("SALESMAN_CD"))).Tables(0)
                    ' The salesman combo is rebound in the same way, keyed by SALESMAN_CD and
                    ' followed by the stored salesman name.
                    Me.cmb_salesman.DisplayMember = "NAME"
                    Me.cmb_salesman.ValueMember = "PERSON_CD"
                    '営業担当者デフォルトセット
                    Me.cmb_salesman.Text = convertDBNull(ds.Tables(0).Rows(0).Item("SALESMAN_NAME"))

                    'デフォルトの日付をセット
                    splitDate(convertDBNull(ds.Tables(0).Rows(0).Item("RECEPTIONIST_DATE")), _
                              Me.cmb_accepted_year.Text, _
                              Me.cmb_accepted_month.Text, _
                              Me.cmb_accepted_day.Text)

                End If
            End If

            '見積情報
            ds = selectEstimate(select_business_cd)
            ' The estimate labels are filled only when exactly one estimate row is returned;
            ' otherwise they keep their existing text.
            If Not ds Is Nothing Then
                If ds.Tables(0).Rows.Count = 1 Then

                    '工事名称
                    Me.lbl_construction_name.Text = convertDBNull(ds.Tables(0).Rows(0).Item("CONSTRUCTION_NAME"))
                    '積算
                    Me.lbl_estimator.Text = convertDBNull(ds.Tables(0).Rows(0).Item("ESTIMATOR"))
                    '見積日
                    Me.lbl_estimate_date.Text = convertDBNull(ds.Tables(0).Rows(0).Item("ESTIMATE_DATE"))
                    'オーダー予定日
                    Me.lbl_order_expected_date.Text = convertDBNull(ds.Tables(0).Rows(0).Item("ORDER_EXPECTED_DATE"))
                    '完工予定日
                    Me.lbl_completion_expected_date.Text = convertDBNull(ds.Tables(0).Rows(0).Item("COMPLETION_EXPECTED_DATE"))
                    '見積金額
                    Me.lbl_estimate_money.Text = convertDBNull(ds.Tables(0).Rows(0).Item("ESTIMATE_MONEY"))
                    ' formatMoney receives the text just read through convertDBNull, not the raw
                    ' database value, and its result replaces that text.
                    Me.lbl_estimate_money.Text = formatMoney(Me.lbl_estimate_money.Text)
                    '見積原価
                    Me.lbl_estimate_cost.Text = convertDBNull(ds.Tables(0).Rows(0).Item("COST"))
                    Me.lbl_estimate_cost.Text = formatMoney(Me.lbl_estimate_cost.Text)
                    '見積粗利額
                    Me.lbl_estimate_gross_margin.Text = convertDBNull(ds.Tables(0).Rows(0).Item("GROSS_MARGIN"))
                    Me.lbl_estimate_gross_margin.Text = formatMoney(Me.lbl_estimate_gross_margin.Text)
                    '見積粗利率
                    Dim estimate_gross_margin_rate As Double = 0
                    ' The rate is parsed only when its text is non-empty. The text converts
                    ' implicitly to Double and is shown with one decimal and a percent sign, e.g.
                    ' 23.46 gives "23.5%" and 5 gives "5.0%"; an empty value leaves the label
                    ' blank rather than showing "0.0%".
                    If Not convertDBNull(ds.Tables(0).Rows(0).Item("GROSS_MARGIN_RATE")) = "" Then
                        estimate_gross_margin_rate = convertDBNull(ds.Tables(0).Rows(0).Item("GROSS_MARGIN_RATE"))
                        Me.lbl_estimate_gross_margin_rate.Text = estimate_gross_margin_rate.ToString("#0.0") & "%"
                    Else
                        Me.lbl_estimate_gross_margin_rate.Text = ""
                    End If
                    '見積メモ
                    Me.txt_estimate_memo.Text = convertDBNull(ds.Tables(0).Rows(0).Item("MEMO"))

                End If
            End If


            'オーダー
            ds = selectOrderFromCd(select_business_cd)
            ' The order fields are filled only when exactly one order row exists for the business.
            If ds.Tables(0).Rows.Count = 1 Then

                'オーダー日
                Me.lbl_order_date.Text = convertDBNull(ds.Tables(0).Rows(0).Item("ORDER_DATE"))
                '施工日
                Me.lbl_construction_date.Text = convertDBNull(ds.Tables(0).Rows(0).Item("CONSTRUCTION_DATE"))
                '完工予定日
                Me.lbl_order_expected_completion_date.Text = convertDBNull(ds.Tables(0).Rows(0).Item("EXPECTED_COMPLETION_DATE"))
                '入金予定日1
                Me.lbl_order_expected_receipt_date_1.Text = convertDBNull(ds.Tables(0).Rows(0).Item("EXPECTED_RECEIPT_DATE_1"))
                '入金予定日2
                Me.lbl_order_expected_receipt_date_2.Text = convertDBNull(ds.Tables(0).Rows(0).Item("EXPECTED_RECEIPT_DATE_2"))
                '入金予定日3
                Me.lbl_order_expected_receipt_date_3.Text = convertDBNull(ds.Tables(0).Rows(0).Item("EXPECTED_RECEIPT_DATE_3"))
                '入金予定日4
                Me.lbl_order_expected_receipt_date_4.Text = convertDBNull(ds.Tables(0).Rows(0).Item("EXPECTED_RECEIPT_DATE_4"))
                '入金予定日5
                Me.lbl_order_expected_receipt_date_5.Text = convertDBNull(ds.Tables(0).Rows(0).Item("EXPECTED_RECEIPT_DATE_5"))
                '入金予定額1
                Me.lbl_receipt_money_1.Text = convertDBNull(ds.Tables(0).Rows(0).Item("RECEIPT_MONEY_1"))
                ' Each of the five planned receipt amounts is formatted the same way as the
                ' estimate amounts.
                Me.lbl_receipt_money_1.Text = formatMoney(Me.lbl_receipt_money_1.Text)
                '入金予定額2
                Me.lbl_receipt_money_2.Text = convertDBNull(ds.Tables(0).Rows(0).Item("RECEIPT_MONEY_2"))
                Me.lbl_receipt_money_2.Text = formatMoney(Me.lbl_receipt_money_2.Text)
                '入金予定額3
                Me.lbl_receipt_money_3.Text = convertDBNull(ds.Tables(0).Rows(0).Item("RECEIPT_MONEY_3"))
                Me.lbl_receipt_money_3.Text = formatMoney(Me.lbl_receipt_money_3.Text)
                '入金予定額4
                Me.lbl_receipt_money_4.Text = convertDBNull(ds.Tables(0).Rows(0).Item("RECEIPT_MONEY_4"))
                Me.lbl_receipt_money_4.Text = formatMoney(Me.lbl_receipt_money_4.Text)
                '入金予定額5
                Me.lbl_receipt_money_5.Text = convertDBNull(ds.Tables(0).Rows(0).Item("RECEIPT_MONEY_5"))
                Me.lbl_receipt_money_5.Text = formatMoney(Me.lbl_receipt_money_5.Text)
                '最終受注額
                Me.lbl_last_order_money.Text = convertDBNull(ds.Tables(0).Rows(0).Item("LAST_ORDER_MONEY"))
                Me.lbl_last_order_money.Text = formatMoney(Me.lbl_last_order_money.Text)
                '原価額
                Me.lbl_order_cost.Text = convertDBNull(ds.Tables(0).Rows(0).Item("COST"))
                Me.lbl_order_cost.Text = formatMoney(Me.lbl_order_cost.Text)
                '粗利額
                Me.lbl_order_gross_margin_money.Text = convertDBNull(ds.Tables(0).Rows(0).Item("GROSS_MARGIN_MONEY"))
                Me.lbl_order_gross_margin_money.Text = formatMoney(Me.lbl_order_gross_margin_money.Text)
                '粗利率
                Dim gross_margin_rate As Double = 0
                ' The order's rate uses the same empty check and "#0.0" formatting as the estimate
                ' rate above.
                If Not convertDBNull(ds.Tables(0).Rows(0).Item("GROSS_MARGIN_RATE")) = "" Then
                    gross_margin_rate = convertDBNull(ds.Tables(0).Rows(0).Item("GROSS_MARGIN_RATE"))
                    Me.lbl_order_gross_margin_rate.Text = gross_margin_rate.ToString("#0.0") & "%"
                Else
                    Me.lbl_order_gross_margin_rate.Text = ""
                End If

                'オーダー登録メモ
                Me.txt_order_memo.Text = convertDBNull(ds.Tables(0).Rows(0).Item("MEMO"))
            End If


            '引渡し
            ds = selectDeliveryInfo(select_business_cd)
            ' The delivery date combos and the memo are set only when exactly one delivery row is
            ' returned.
            With ds.Tables(0)
                If .Rows.Count = 1 Then

                    ' A stored delivery date is split into the three delivery combos; when none is
                    ' stored, today's date is used instead, so a delivery date is always proposed
                    ' when the row exists.
                    If Not convertDBNull(.Rows(0).Item("DELIVERY_DATE")) = "" Then
                        ' The three Text properties are passed as arguments; for a ByRef
                        ' parameter, Visual Basic copies a property value in and writes the result
                        ' back after the call, which is how splitDate can fill the combos.
                        splitDate(convertDBNull(.Rows(0).Item("DELIVERY_DATE")), _
                                  cmb_delivery_year.Text, _
                                  cmb_delivery_month.Text, _
                                  cmb_delivery_day.Text)
                    Else
                        splitDate(Now.Date, _
                                  cmb_delivery_year.Text, _
                                  cmb_delivery_month.Text, _
                                  cmb_delivery_day.Text)
                    End If

                    '引渡しメモ
                    txt_delivery_memo.Text = convertDBNull(.Rows(0).Item("DELIVERY_MEMO"))

                End If
            End With

            'メモ(有)取得
            If selectMemoCount(select_business_cd) > 0 Then
                ' The memo indicator shows only when at least one memo exists; btn_memo_Click
                ' repeats this check after its dialog closes.
                Me.lbl_memo_on.Visible = True
            Else
                Me.lbl_memo_on.Visible = False
            End If

            Dim ds_appliance As DataSet
            ds_appliance = selectApplianceList(Me.select_business_cd)
            ' Turning off column generation before binding keeps the grid to its designer columns,
            ' which the click handler reads by name (col_appliance_business_cd,
            ' col_appliance_sequence_num, col_appliance_name).
            Me.dg_appliance.AutoGenerateColumns = False

            Me.dg_appliance.DataSource = ds_appliance.Tables(0)

            Dim ds_trader As DataSet
            ds_trader = selectTraderList(Me.select_business_cd)
            ' The trader grid is bound the same way; refresh_trader repeats these two steps.
            Me.dg_trader.AutoGenerateColumns = False

            Me.dg_trader.DataSource = ds_trader.Tables(0)

        Catch ex As Exception
            ' Any exception is logged with its stack trace and shown as error 90001, after which
            ' End stops the whole application. Every method in this class handles failures this
            ' way, so none of them returns to its caller after an error.
            Dim log As New clsLog
            log.outErrLog(ex.Message & vbCrLf & ex.StackTrace)
            ErrMsgDialog_2(getErrMsg("90001", ex))
            End
        End Try

    End Sub

    ''' <summary>
    ''' Validation runs first and gathers every problem into one message, so the user sees them all
    ''' at once; nothing touches the database until validation passes.
    ''' </summary>
    Private Sub btn_regist_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_regist.Click

        Try

            Dim msg_accepted_date As String = ""
            If cmb_receptionist.Text = "" Then
                msg_accepted_date = msg_accepted_date & "受付担当者を選択してください。" & vbCrLf
            End If
            If cmb_salesman.Text = "" Then
                msg_accepted_date = msg_accepted_date & "営業担当者を選択してください。" & vbCrLf
            End If
            ' Empty accepted-date parts are reported before checkDate is called, so at most one of
            ' the two accepted-date messages appears; checkDate counts as valid only when it
            ' returns 0.
            If cmb_accepted_year.Text = "" Or cmb_accepted_month.Text = "" Or cmb_accepted_day.Text = "" Then
                msg_accepted_date = msg_accepted_date & "受付日が入力されていません。" & vbCrLf
            ElseIf Not checkDate(cmb_accepted_year.Text, cmb_accepted_month.Text, cmb_accepted_day.Text) = 0 Then
                msg_accepted_date = msg_accepted_date & "受付日が正しくありません。" & vbCrLf
            End If
            ' The delivery date is checked for every status, even though it is saved only for
            ' status 3.
            If Not checkDate(cmb_delivery_year.Text, cmb_delivery_month.Text, cmb_delivery_day.Text) = 0 Then
                msg_accepted_date = msg_accepted_date & "引渡し日が正しくありません。"
            End If


            If Not msg_accepted_date = "" Then
                ErrMsgDialog(msg_accepted_date)
                Exit Sub
            End If

            Dim ses As New clsSQLEX

            Dim delivery_date As String
            Dim delivery_memo As String

            Dim cnt As Integer
            ' The code is held as a String and compared with the numbers 3 and 1 below through
            ' Visual Basic's implicit conversion.
            Dim status As String = getStatusCode(cmb_status.Text)
            '引渡の時以外は、引渡し日、メモは空
            If status = 3 Then
                ' Year, month and day texts are joined with "/", so padded combo values give text
                ' such as year/04/09.
                delivery_date = Me.cmb_delivery_year.Text & "/" & Me.cmb_delivery_month.Text & "/" & Me.cmb_delivery_day.Text
                delivery_memo = Me.txt_delivery_memo.Text
            Else
                delivery_date = ""
                delivery_memo = ""
            End If

            ' The transaction opens only after validation, so the early Exit Sub never leaves a
            ' transaction open.
            ses.BeginTransaction()

            ' SelectedValue supplies each person's PERSON_CD, and the accepted date is joined in
            ' the same way as the delivery date.
            cnt = updateInquiryDelivery(ses, _
                                        select_business_cd, _
                                        Me.cmb_receptionist.SelectedValue, _
                                        Me.cmb_salesman.SelectedValue, _
                                        Me.cmb_accepted_year.Text & "/" & Me.cmb_accepted_month.Text & "/" & Me.cmb_accepted_day.Text, _
                                        delivery_date, _
                                        delivery_memo, _
                                        status)
            ' Exactly one updated row counts as success; zero or several rows roll the transaction
            ' back and show a failure message, and the form stays open.
            If cnt = 1 Then
                ' Status 1 also removes the job's order (in this transaction), then its appliances
                ' and contractors (each committed on its own). The status and the order are
                ' committed only after those deletes, so a delete that throws leaves them uncommitted.
                If status = 1 Then cnt = deleteOrder(ses, select_business_cd)
                If status = 1 Then
                    deleteAppliance(select_business_cd, "")
                    deleteTrader(select_business_cd, "")
                End If
                ses.CommitTransaction()

                '正常終了
                Me.DialogResult = DialogResult.OK
                ' DialogResult is set to OK before Close so that the code which showed this form
                ' can tell a save from a cancel.
                Me.Close()

            Else
                ses.RollbackTransaction()
                ErrMsgDialog("登録に失敗しました。")

            End If

        Catch ex As Exception
            Dim log As New clsLog
            log.outErrLog(ex.Message & vbCrLf & ex.StackTrace)
            ErrMsgDialog_2(getErrMsg("90001", ex))
            End
        End Try

    End Sub

    ''' <summary>
    ''' Opens the memo dialog for the same business modally and disposes it, then re-reads the memo
    ''' count so the indicator reflects memos added or removed in the dialog.
    ''' </summary>
    Private Sub btn_memo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_memo.Click

        Try
            Dim w_form As New frm_inquiry_memo
            w_form.select_business_cd = select_business_cd
            w_form.ShowDialog()

            w_form.Dispose()

            'メモ(有)取得
            If selectMemoCount(select_business_cd) > 0 Then
                Me.lbl_memo_on.Visible = True
            Else
                Me.lbl_memo_on.Visible = False
            End If

        Catch ex As Exception
            Dim log As New clsLog
            log.outErrLog(ex.Message & vbCrLf & ex.StackTrace)
            ErrMsgDialog_2(getErrMsg("90001", ex))
            End
        End Try

    End Sub

    ''' <summary>
    ''' Shows the inquiry view for this business modally and disposes it once it closes; nothing on
    ''' this form is refreshed afterwards.
    ''' </summary>
    Private Sub btn_inquiry_view_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_inquiry_view.Click

        Try
            Dim w_form As New frm_inquiry_view
            w_form.select_business_cd = select_business_cd
            w_form.ShowDialog()

            w_form.Dispose()

        Catch ex As Exception
            Dim log As New clsLog
            log.outErrLog(ex.Message & vbCrLf & ex.StackTrace)
            ErrMsgDialog_2(getErrMsg("90001", ex))
            End
        End Try

    End Sub

    ''' <summary>
    ''' The dialog only collects input; its controls are read after ShowDialog returns OK, so
    ''' Dispose must stay after the insert. A cancel skips the database entirely.
    ''' </summary>
    Private Sub btn_appliance_new_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_appliance_new.Click

        Try
            Dim proc_form As New frm_business_appliance
            proc_form.select_business_cd = select_business_cd


            If proc_form.ShowDialog = Windows.Forms.DialogResult.OK Then
                Dim ses As New clsSQLEX
                Dim cnt As Integer


                ses.BeginTransaction()

                cnt = insertAppliance(ses, _
                                      Me.select_business_cd, _
                                      proc_form.cmb_part.Text, _
                                      proc_form.cmb_appliance.Text, _
                                      proc_form.cmb_maker.Text, _
                                      proc_form.cmb_article_num.Text, _
                                      proc_form.txt_color.Text, _
                                      proc_form.txt_memo.Text, _
                                      proc_form.cmb_product_name.Text)

                ' Only a single inserted row is committed, and the grid is then reloaded from the
                ' database rather than updated locally.
                If cnt = 1 Then
                    ses.CommitTransaction()

                    refresh_appliance(selectApplianceList(Me.select_business_cd))

                Else
                    ses.RollbackTransaction()
                End If

            End If

            proc_form.Dispose()

        Catch ex As Exception
            Dim log As New clsLog
            log.outErrLog(ex.Message & vbCrLf & ex.StackTrace)
            ErrMsgDialog_2(getErrMsg("90001", ex))
            End
        End Try

    End Sub

    ''' <summary>
    ''' Rebinds the appliance grid to the first table of the given DataSet; each caller passes a
    ''' fresh selectApplianceList result after a change.
    ''' </summary>
    Public Sub refresh_appliance(ByVal ds_appliance As DataSet)
        Try
            Me.dg_appliance.AutoGenerateColumns = False
            Me.dg_appliance.DataSource = ds_appliance.Tables(0)

        Catch ex As Exception
            Dim log As New clsLog
            log.outErrLog(ex.Message & vbCrLf & ex.StackTrace)
            ErrMsgDialog_2(getErrMsg("90001", ex))
            End
        End Try
    End Sub

    ''' <summary>
    ''' Handles clicks on the edit and delete button columns; the RowIndex &gt;= 0 test ignores
    ''' header clicks, which report row -1.
    ''' </summary>
    Private Sub dg_appliance_CellContentClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dg_appliance.CellContentClick

        Try
            '器具情報：編集
            If dg_appliance.Columns(e.ColumnIndex).Name = "col_appliance_edit" And e.RowIndex >= 0 Then

                Dim business_cd As String
                Dim sequence_num As String

                Dim proc_form As New frm_business_appliance
                ' The edit keys come from the clicked row's cells. The same pair is handed to the
                ' dialog to load the item and to updateAppliance to target it.
                business_cd = dg_appliance.Rows(e.RowIndex).Cells.Item("col_appliance_business_cd").Value
                sequence_num = dg_appliance.Rows(e.RowIndex).Cells.Item("col_appliance_sequence_num").Value
                proc_form.select_business_cd = business_cd
                proc_form.select_sequence_num = sequence_num

                If proc_form.ShowDialog = Windows.Forms.DialogResult.OK Then
                    Dim ses As New clsSQLEX
                    Dim cnt As Integer


                    ses.BeginTransaction()

                    cnt = updateAppliance(ses, _
                                          business_cd, _
                                          sequence_num, _
                                          proc_form.cmb_part.Text, _
                                          proc_form.cmb_appliance.Text, _
                                          proc_form.cmb_maker.Text, _
                                          proc_form.cmb_article_num.Text, _
                                          proc_form.txt_color.Text, _
                                          proc_form.txt_memo.Text, _
                                          proc_form.cmb_product_name.Text)

                    ' As with inserts, only a single updated row is committed before the grid is
                    ' reloaded for that business.
                    If cnt = 1 Then
                        ses.CommitTransaction()

                        refresh_appliance(selectApplianceList(business_cd))

                    Else
                        ses.RollbackTransaction()
                    End If

                End If

                proc_form.Dispose()

                '器具情報：削除
            ElseIf dg_appliance.Columns(e.ColumnIndex).Name = "col_appliance_del" And e.RowIndex >= 0 Then

                Dim appliance_name As String = convertDBNull(dg_appliance.Rows(e.RowIndex).Cells.Item("col_appliance_name").Value)
                ' An empty appliance name falls back to a generic label, so the confirmation and
                ' completion messages still name something.
                If appliance_name = "" Then
                    appliance_name = "器具情報"
                End If

                If MsgBox(appliance_name & "を削除します。よろしいですか？", MsgBoxStyle.OkCancel Or MsgBoxStyle.Exclamation, "器具情報削除確認") = MsgBoxResult.Ok Then

                    Dim cd As String
                    Dim seq As String

                    cd = dg_appliance.Rows(e.RowIndex).Cells.Item("col_appliance_business_cd").Value
                    seq = dg_appliance.Rows(e.RowIndex).Cells.Item("col_appliance_sequence_num").Value
                    ' deleteAppliance takes no session here, so this delete is not part of any
                    ' transaction opened on this form.
                    deleteAppliance(cd, seq)

                    refresh_appliance(selectApplianceList(cd))

                    MsgBox(appliance_name & "を削除しました。", MsgBoxStyle.Information, " 器具情報削除完了")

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
    ''' Adds a contractor the same way appliances are added: the dialog's controls are read after an
    ''' OK result, and the dialog is disposed afterwards.
    ''' </summary>
    Private Sub btn_cooperation_new_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_cooperation_new.Click

        Try
            Dim proc_form As New frm_business_trader
            proc_form.select_business_cd = select_business_cd


            If proc_form.ShowDialog = Windows.Forms.DialogResult.OK Then
                Dim ses As New clsSQLEX
                Dim cnt As Integer

                ses.BeginTransaction()

                ' The phone number is stored as its three parts joined by hyphens, e.g. parts A, B
                ' and C give "A-B-C"; blank parts still produce the hyphens, so three blanks give
                ' "--".
                cnt = insertTrader(ses, _
                                   Me.select_business_cd, _
                                   proc_form.cmb_gyousyu.Text, _
                                   proc_form.cmb_trader.Text, _
                                   proc_form.txt_person.Text, _
                                   proc_form.txt_phone_top.Text & "-" & proc_form.txt_phone_middle.Text & "-" & proc_form.txt_phone_bottom.Text, _
                                   proc_form.txt_memo.Text, _
                                   proc_form.txt_order_money.Text)

                ' Only a single inserted row is committed, and the trader grid is then reloaded.
                If cnt = 1 Then
                    ses.CommitTransaction()

                    refresh_trader(selectTraderList(Me.select_business_cd))

                Else
                    ses.RollbackTransaction()
                End If

            End If

            proc_form.Dispose()

        Catch ex As Exception
            Dim log As New clsLog
            log.outErrLog(ex.Message & vbCrLf & ex.StackTrace)
            ErrMsgDialog_2(getErrMsg("90001", ex))
            End
        End Try

    End Sub

    ''' <summary>
    ''' Rebinds the trader grid to the first table of the given DataSet, mirroring
    ''' refresh_appliance.
    ''' </summary>
    Public Sub refresh_trader(ByVal ds_trader As DataSet)
        Try

            Me.dg_trader.AutoGenerateColumns = False
            Me.dg_trader.DataSource = ds_trader.Tables(0)

        Catch ex As Exception
            Dim log As New clsLog
            log.outErrLog(ex.Message & vbCrLf & ex.StackTrace)
            ErrMsgDialog_2(getErrMsg("90001", ex))
            End
        End Try
    End Sub
End Class
