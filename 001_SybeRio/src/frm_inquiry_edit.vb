''' <summary>
''' 営業情報（折衝中）の編集ダイアログ。OK のとき呼び出し元が一覧を更新する。
''' 登録で受付・担当・ランク・引合区分・工事形態・ステータス（updateInquiry）と現地調査（updateInvestigation）を保存し、
''' ステータスを変えたときは frm_order と同じく次の画面（受注・逸注・中止・延期）を開く。
''' </summary>
Public Class frm_inquiry_edit

    ''' <summary>
    ''' The caller must set this before showing the form, because Load reads the business, its
    ''' estimate and its memos by this code, and every button passes it on to the dialog it opens.
    ''' </summary>
    Public select_business_cd As String
    ''' <summary>
    ''' Read only by the customer information button.
    ''' </summary>
    Public select_customer_cd As String
    Public select_house_cd As String

    Private Sub frm_inquiry_edit_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            ' The lists are filled before the business row is read, so that setting Text on each
            ' combo below can match an item that is already loaded.
            Dim commonName As New clsCommonName

            ' Years run downward from Now.Year + ADD_YEAR to START_YEAR. Only the investigation
            ' year, month and day lists get a leading blank entry, so an investigation date can be
            ' left unset while the accepted date cannot.
            cmb_accepted_year.Items.Clear()
            cmb_investigation_year.Items.Clear()
            cmb_investigation_year.Items.Add("")
            For i As Integer = Now.Year + ADD_YEAR To START_YEAR Step -1
                cmb_accepted_year.Items.Add(i)
                cmb_investigation_year.Items.Add(i)
            Next
            cmb_investigation_month.Items.Insert(0, "")
            cmb_investigation_day.Items.Insert(0, "")

            ' These three combos have no ValueMember, so what is saved for them at registration is
            ' their display text.
            cmb_rank.DataSource = selectRank_sp.Tables(0)
            cmb_rank.DisplayMember = "RANK_NAME"
            cmb_inquiry_div.DataSource = commonName.getCourse_sp.Tables(0)
            cmb_inquiry_div.DisplayMember = "NAME"
            cmb_construction_form.DataSource = commonName.getConstruction_sp.Tables(0)
            cmb_construction_form.DisplayMember = "NAME"

            '案件情報
            Dim ds As DataSet = selectBusiness(select_business_cd)
            ' The fields are filled only when exactly one business row is found. Otherwise the
            ' combos keep their defaults and the receptionist and salesman lists stay unbound.
            If ds.Tables(0).Rows.Count = 1 Then
                Dim row As DataRow = ds.Tables(0).Rows(0)
                ' 受付・営業担当者は退職者でも登録済みの人を選べるように一覧へ加える
                cmb_receptionist.DataSource = getPersonListAddCd(convertDBNull_int(row("RECEPTIONIST_CD"))).Tables(0)
                cmb_receptionist.DisplayMember = "NAME"
                cmb_receptionist.ValueMember = "PERSON_CD"
                cmb_receptionist.Text = convertDBNull(row("RECEPTIONIST_NAME"))
                cmb_salesman.DataSource = getPersonListAddCd(convertDBNull_int(row("SALESMAN_CD"))).Tables(0)
                cmb_salesman.DisplayMember = "NAME"
                cmb_salesman.ValueMember = "PERSON_CD"
                cmb_salesman.Text = convertDBNull(row("SALESMAN_NAME"))
                splitDate(convertDBNull(row("RECEPTIONIST_DATE")), cmb_accepted_year.Text, cmb_accepted_month.Text, cmb_accepted_day.Text)
                cmb_rank.Text = convertDBNull(row("RANK"))
                ' The division is looked up through GetInquiryDiv instead of being read from this
                ' row.
                cmb_inquiry_div.Text = GetInquiryDiv(select_business_cd)
                cmb_construction_form.Text = convertDBNull(row("CONSTRUCTION_FORM"))
                ' STATUS is converted with CInt directly, without convertDBNull. The status is
                ' shown by its name and turned back into a code by getStatusCode when saving.
                cmb_status.Text = getStatusName(CInt(row("STATUS")))

                '現地調査
                cmb_investigation_person.DataSource = getPersonList_spAddName(convertDBNull(row("INVESTIGATION_PERSON"))).Tables(0)
                cmb_investigation_person.DisplayMember = "NAME"
                cmb_investigation_person.ValueMember = "PERSON_CD"
                cmb_investigation_person.Text = convertDBNull(row("INVESTIGATION_PERSON"))
                ' The group combo holds a single item, the stored group name. It is replaced only
                ' when the user commits a different investigation person.
                cmb_investigation_group.Items.Add(convertDBNull(row("INVESTIGATION_GROUP_NAME")))
                cmb_investigation_group.SelectedIndex = 0
                splitDate(convertDBNull(row("INVESTIGATION_DATE")), cmb_investigation_year.Text, cmb_investigation_month.Text, cmb_investigation_day.Text)
                txt_investigation_memo.Text = convertDBNull(row("INVESTIGATION_MEMO"))
            End If
            ' グループは調査担当者の所属（保存時も担当者から決まる）
            cmb_investigation_group.Enabled = False

            '見積情報
            Dim ds_estimate As DataSet = selectEstimate(select_business_cd)
            ' The estimate labels are filled only when exactly one estimate row exists. Otherwise
            ' they keep their designer text.
            If ds_estimate.Tables(0).Rows.Count = 1 Then
                Dim row As DataRow = ds_estimate.Tables(0).Rows(0)
                lbl_construction_name.Text = convertDBNull(row("CONSTRUCTION_NAME"))
                lbl_estimator.Text = convertDBNull(row("ESTIMATOR"))
                lbl_estimate_date.Text = convertDBNull(row("ESTIMATE_DATE"))
                lbl_order_expected_date.Text = convertDBNull(row("ORDER_EXPECTED_DATE"))
                lbl_completion_expected_date.Text = convertDBNull(row("COMPLETION_EXPECTED_DATE"))
                lbl_estimate_money.Text = formatMoney(convertDBNull(row("ESTIMATE_MONEY")))
                lbl_cost.Text = formatMoney(convertDBNull(row("COST")))
                lbl_gross_margin.Text = formatMoney(convertDBNull(row("GROSS_MARGIN")))
                lbl_gross_margin_rate.Text = formatRate(convertDBNull(row("GROSS_MARGIN_RATE")))
            End If

            refreshMemo()

        Catch ex As Exception
            ' As in every handler here, the error is logged and shown, and End then terminates the
            ' application.
            Dim log As New clsLog
            log.outErrLog(ex.Message & vbCrLf & ex.StackTrace)
            ErrMsgDialog_2(getErrMsg("90001", ex))
            End
        End Try
    End Sub

    '粗利率の表示（空は空欄、12.34 は "12.3%"）
    Private Function formatRate(ByVal rate As String) As String
        ' An empty rate gives an empty label. Any other text goes through CDbl and the "#0.0"
        ' format, so "7" shows as "7.0%" and "12.34" as "12.3%".
        If rate = "" Then
            Return ""
        End If
        Return CDbl(rate).ToString("#0.0") + "%"
    End Function

    '商談メモ一覧
    Private Sub refreshMemo()
        ' Columns are not generated from the table, so only the columns defined on the grid
        ' appear. This runs on load and again after the memo dialog closes.
        dg_memo.AutoGenerateColumns = False
        dg_memo.DataSource = selectMemo(select_business_cd).Tables(0)
    End Sub

    ''' <summary>
    ''' SelectionChangeCommitted fires only when the user picks an item, not when Load sets Text.
    ''' The group loaded from the row therefore stays until the user chooses another person.
    ''' </summary>
    Private Sub cmb_investigation_person_SelectionChangeCommitted(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmb_investigation_person.SelectionChangeCommitted
        cmb_investigation_group.Items.Clear()
        cmb_investigation_group.Items.Add(getPersonInfo(CStr(cmb_investigation_person.SelectedValue)).group_name)
        cmb_investigation_group.SelectedIndex = 0
    End Sub

    Private Sub btn_regist_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_regist.Click
        Try
            Dim err As String = ""
            If cmb_receptionist.Text = "" Then
                err += "受付担当者を選択してください。" & vbCrLf
            End If
            If cmb_salesman.Text = "" Then
                err += "営業担当者を選択してください。" & vbCrLf
            End If
            ' A missing part gives the "not entered" message, and checkDate is only consulted when
            ' all three parts are present.
            If cmb_accepted_year.Text = "" Or cmb_accepted_month.Text = "" Or cmb_accepted_day.Text = "" Then
                err += "受付日が入力されていません。" & vbCrLf
            ElseIf checkDate(cmb_accepted_year.Text, cmb_accepted_month.Text, cmb_accepted_day.Text) <> 0 Then
                err += "受付日が正しくありません。" & vbCrLf
            End If
            ' investigation is true when any of the three parts has text. With all three blank,
            ' updateInvestigation is not called, so changes to the investigation person or memo
            ' are not saved.
            Dim investigation As Boolean = (cmb_investigation_year.Text & cmb_investigation_month.Text & cmb_investigation_day.Text <> "")
            If investigation Then
                ' The parts are combined with Or, and OrElse runs checkDate only when all three
                ' parts are filled. For example, a year with a blank month reports the error
                ' without calling checkDate.
                If cmb_investigation_year.Text = "" Or cmb_investigation_month.Text = "" Or cmb_investigation_day.Text = "" _
                   OrElse checkDate(cmb_investigation_year.Text, cmb_investigation_month.Text, cmb_investigation_day.Text) <> 0 Then
                    err += "調査日が正しくありません。" & vbCrLf
                End If
            End If
            If err <> "" Then
                ErrMsgDialog(err)
                Exit Sub
            End If

            ' The displayed status name is mapped back to its code, and that code drives both the
            ' update and the choice of follow-up screen.
            Dim status_cd As Integer = getStatusCode(cmb_status.Text)
            Dim sqlex As New clsSQLEX
            sqlex.BeginTransaction()
            ' The receptionist and salesman are saved as their PERSON_CD values. The accepted date
            ' is rebuilt from its three parts in the form year/month/day.
            Dim result As Integer = updateInquiry(sqlex, select_business_cd, _
                                                  CStr(cmb_receptionist.SelectedValue), _
                                                  CStr(cmb_salesman.SelectedValue), _
                                                  cmb_accepted_year.Text & "/" & cmb_accepted_month.Text & "/" & cmb_accepted_day.Text, _
                                                  cmb_rank.Text, cmb_inquiry_div.Text, CStr(status_cd), cmb_construction_form.Text)
            ' The investigation update shares the transaction and runs only when the inquiry
            ' update returned 1.
            If result = 1 And investigation Then
                result = updateInvestigation(sqlex, select_business_cd, _
                                             cmb_investigation_year.Text & "/" & cmb_investigation_month.Text & "/" & cmb_investigation_day.Text, _
                                             CStr(cmb_investigation_person.SelectedValue), txt_investigation_memo.Text)
            End If
            If result <> 1 Then
                sqlex.RollbackTransaction()
                ErrMsgDialog("登録に失敗しました。")
                Exit Sub
            End If
            ' The commit comes before any follow-up screen opens, so the new status is already
            ' stored however that screen is closed.
            sqlex.CommitTransaction()

            ' ステータスを変えたときはその情報の入力画面を開く
            Dim frm As Form = Nothing
            ' The screen is chosen from the saved status value alone, not by comparing it with the
            ' status loaded at startup. Any other status opens no follow-up screen.
            Select Case status_cd
                Case STATUS_ORDER
                    Dim f As New frm_order
                    f.select_business_cd = select_business_cd
                    frm = f
                Case STATUS_CANCEL
                    Dim f As New frm_cancel
                    f.select_business_cd = select_business_cd
                    frm = f
                Case STATUS_STOP
                    Dim f As New frm_stop
                    f.select_business_cd = select_business_cd
                    frm = f
                Case STATUS_DEFERMENT
                    Dim f As New frm_postponement
                    f.select_business_cd = select_business_cd
                    frm = f
            End Select
            ' The follow-up dialog's result is not checked, and this form returns OK afterwards
            ' either way.
            If frm IsNot Nothing Then
                frm.ShowDialog()
                frm.Dispose()
            End If

            Me.DialogResult = DialogResult.OK
            Me.Close()

        Catch ex As Exception
            Dim log As New clsLog
            log.outErrLog(ex.Message & vbCrLf & ex.StackTrace)
            ErrMsgDialog_2(getErrMsg("90001", ex))
            End
        End Try
    End Sub

    Private Sub btn_cancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_cancel.Click
        Me.DialogResult = DialogResult.Cancel
        Me.Close()
    End Sub

    '見積情報登録
    Private Sub btn_estimate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_estimate.Click
        Try
            Dim estimate As New frm_estimate
            estimate.select_business_cd = select_business_cd
            If estimate.ShowDialog() = Windows.Forms.DialogResult.OK Then
                Dim sqlex As New clsSQLEX
                Dim result As Integer
                sqlex.BeginTransaction()
                ' Whether to update or insert is decided by querying the estimate again at save
                ' time, using the one-row rule that Load also uses.
                If selectEstimate(select_business_cd).Tables(0).Rows.Count = 1 Then
                    result = updateEstimate(sqlex, select_business_cd, estimate.txt_construction_name.Text, estimate.estimate_date, estimate.estimator_cd, estimate.estimator, estimate.order_expected_date, estimate.completion_expected_date, estimate.estimate_money, estimate.cost, estimate.gross_margin, estimate.gross_margin_rate, estimate.memo)
                Else
                    result = insertEstimate(sqlex, select_business_cd, estimate.txt_construction_name.Text, estimate.estimate_date, estimate.estimator_cd, estimate.estimator, estimate.order_expected_date, estimate.completion_expected_date, estimate.estimate_money, estimate.cost, estimate.gross_margin, estimate.gross_margin_rate, estimate.memo)
                End If
                ' A failed write is rolled back with no message, and the labels keep their old
                ' values. They change only after a commit.
                If result <> 1 Then
                    sqlex.RollbackTransaction()
                Else
                    sqlex.CommitTransaction()
                    lbl_construction_name.Text = estimate.txt_construction_name.Text
                    lbl_estimator.Text = estimate.estimator
                    lbl_estimate_date.Text = estimate.estimate_date
                    lbl_estimate_money.Text = formatMoney(estimate.estimate_money)
                    lbl_cost.Text = formatMoney(estimate.cost)
                    lbl_gross_margin.Text = formatMoney(estimate.gross_margin)
                    lbl_gross_margin_rate.Text = formatRate(estimate.gross_margin_rate)
                    lbl_order_expected_date.Text = estimate.order_expected_date
                    lbl_completion_expected_date.Text = estimate.completion_expected_date
                End If
            End If
            ' A form shown with ShowDialog is not disposed when it closes, so each dialog here is
            ' disposed explicitly.
            estimate.Dispose()
        Catch ex As Exception
            Dim log As New clsLog
            log.outErrLog(ex.Message & vbCrLf & ex.StackTrace)
            ErrMsgDialog_2(getErrMsg("90001", ex))
            End
        End Try
    End Sub

    '商談メモ
    Private Sub btn_memo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_memo.Click
        Try
            Dim memo As New frm_inquiry_memo
            memo.select_business_cd = select_business_cd
            memo.window_enable = True
            memo.ShowDialog()
            memo.Dispose()
            ' The memo list is reloaded whatever the memo dialog returned.
            refreshMemo()
        Catch ex As Exception
            Dim log As New clsLog
            log.outErrLog(ex.Message & vbCrLf & ex.StackTrace)
            ErrMsgDialog_2(getErrMsg("90001", ex))
            End
        End Try
    End Sub

    '機器情報の登録
    Private Sub btn_appliance_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_appliance.Click
        Try
            Dim frm As New frm_business_appliance
            frm.select_business_cd = select_business_cd
            If frm.ShowDialog() = Windows.Forms.DialogResult.OK Then
                Dim sqlex As New clsSQLEX
                sqlex.BeginTransaction()
                ' The appliance is inserted from the dialog's control text after OK. Nothing on
                ' this form shows appliances, so nothing is refreshed, and a failure is rolled
                ' back silently.
                If insertAppliance(sqlex, select_business_cd, frm.cmb_part.Text, frm.cmb_appliance.Text, frm.cmb_maker.Text, frm.cmb_article_num.Text, frm.txt_color.Text, frm.txt_memo.Text, frm.cmb_product_name.Text) <> 1 Then
                    sqlex.RollbackTransaction()
                Else
                    sqlex.CommitTransaction()
                End If
            End If
            frm.Dispose()
        Catch ex As Exception
            Dim log As New clsLog
            log.outErrLog(ex.Message & vbCrLf & ex.StackTrace)
            ErrMsgDialog_2(getErrMsg("90001", ex))
            End
        End Try
    End Sub

    '協力業者の登録
    Private Sub btn_trader_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_trader.Click
        Try
            Dim frm As New frm_business_trader
            frm.select_business_cd = select_business_cd
            If frm.ShowDialog() = Windows.Forms.DialogResult.OK Then
                Dim sqlex As New clsSQLEX
                sqlex.BeginTransaction()
                ' The trader's phone parts are joined with hyphens as elsewhere, and the order
                ' amount is passed as the raw text typed into the dialog.
                If insertTrader(sqlex, select_business_cd, frm.cmb_gyousyu.Text, frm.cmb_trader.Text, frm.txt_person.Text, _
                                frm.txt_phone_top.Text + "-" + frm.txt_phone_middle.Text + "-" + frm.txt_phone_bottom.Text, _
                                frm.txt_memo.Text, frm.txt_order_money.Text) <> 1 Then
                    sqlex.RollbackTransaction()
                Else
                    sqlex.CommitTransaction()
                End If
            End If
            frm.Dispose()
        Catch ex As Exception
            Dim log As New clsLog
            log.outErrLog(ex.Message & vbCrLf & ex.StackTrace)
            ErrMsgDialog_2(getErrMsg("90001", ex))
            End
        End Try
    End Sub

    '関連ファイル
    Private Sub btn_file_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_file.Click
        Try
            ' Nothing is written here. The file dialog gets only the business code.
            Dim frm As New frm_file_select
            frm.select_business_cd = select_business_cd
            frm.ShowDialog()
            frm.Dispose()
        Catch ex As Exception
            Dim log As New clsLog
            log.outErrLog(ex.Message & vbCrLf & ex.StackTrace)
            ErrMsgDialog_2(getErrMsg("90001", ex))
            End
        End Try
    End Sub

    '顧客情報（参照）
    Private Sub btn_customer_info_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_customer_info.Click
        Try
            ' This dialog is given the customer code rather than the business code.
            Dim frm As New frm_business_coustomer_info
            frm.select_coustomer_cd = select_customer_cd
            frm.window_enable = False
            frm.ShowDialog()
            frm.Dispose()
        Catch ex As Exception
            Dim log As New clsLog
            log.outErrLog(ex.Message & vbCrLf & ex.StackTrace)
            ErrMsgDialog_2(getErrMsg("90001", ex))
            End
        End Try
    End Sub

    '引合情報表示
    Private Sub btn_inquiry_view_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_inquiry_view.Click
        Try
            Dim frm As New frm_inquiry_view
            frm.select_business_cd = select_business_cd
            frm.ShowDialog()
            frm.Dispose()
        Catch ex As Exception
            Dim log As New clsLog
            log.outErrLog(ex.Message & vbCrLf & ex.StackTrace)
            ErrMsgDialog_2(getErrMsg("90001", ex))
            End
        End Try
    End Sub

End Class
