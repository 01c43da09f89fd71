''' <summary>
''' 引合情報の表示ダイアログ（参照のみ）。
''' </summary>
Public Class frm_inquiry_view

    ''' <summary>
    ''' Must be set by the caller before the form is shown, because Load uses it to fetch the
    ''' business row, the estimate row and the memo list.
    ''' </summary>
    Public select_business_cd As String

    ''' <summary>
    ''' Filled from the business row during Load and later passed to the customer info dialog; it
    ''' stays empty when Load does not find exactly one business row.
    ''' </summary>
    Private customer_cd As String = ""

    Private Sub frm_inquiry_view_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            '案件情報
            Dim ds As DataSet = selectBusiness(select_business_cd)
            ' The business, customer, house and introducer labels are filled only when exactly one
            ' business row comes back; with zero or several rows they stay as designed, but the
            ' estimate and memo sections below still load.
            If ds.Tables(0).Rows.Count = 1 Then
                Dim row As DataRow = ds.Tables(0).Rows(0)
                customer_cd = convertDBNull(row("CUSTOMER_CD"))
                lbl_accepted_date.Text = convertDBNull(row("RECEPTIONIST_DATE"))
                lbl_receptionist.Text = convertDBNull(row("RECEPTIONIST_NAME"))
                lbl_salesman.Text = convertDBNull(row("SALESMAN_NAME"))
                lbl_rank.Text = convertDBNull(row("RANK"))
                lbl_inquiry_div.Text = convertDBNull(row("INQUIRY_DIV"))
                lbl_construction_form.Text = convertDBNull(row("CONSTRUCTION_FORM"))
                lbl_status.Text = getStatusName(CInt(row("STATUS")))

                '顧客・物件
                Dim ds_customer As DataSet = selectCustomer_from_cd(customer_cd)
                If ds_customer.Tables(0).Rows.Count > 0 Then
                    lbl_customer_name.Text = convertDBNull(ds_customer.Tables(0).Rows(0)("NAME"))
                    lbl_phone.Text = convertDBNull(ds_customer.Tables(0).Rows(0)("PHONE"))
                End If
                ' The house is looked up by both the customer code and the house code from the
                ' business row, and only the first matching row is shown.
                Dim ds_house As DataSet = selectHouse(customer_cd, convertDBNull(row("HOUSE_CD")))
                If ds_house.Tables(0).Rows.Count > 0 Then
                    lbl_house_name.Text = convertDBNull(ds_house.Tables(0).Rows(0)("HOUSE_NAME"))
                End If

                '紹介者（複数は「、」区切り）
                Dim names As New List(Of String)
                For Each r As DataRow In selectIntroducerFormCustomer(customer_cd).Tables(0).Rows
                    names.Add(convertDBNull(r("NAME")))
                Next
                ' Introducer names are joined with the Japanese comma: rows "A" and "B" give
                ' "A、B", and no rows give an empty label.
                lbl_introducer.Text = String.Join("、", names.ToArray())
            End If

            '見積情報
            Dim ds_estimate As DataSet = selectEstimate(select_business_cd)
            ' The same exactly-one-row rule applies here, so a missing or duplicated estimate
            ' leaves every estimate label blank.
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
                ' CDbl runs only when the rate is not empty, so a null rate leaves the label
                ' blank; for example, 12.345 is shown as "12.3%".
                If convertDBNull(row("GROSS_MARGIN_RATE")) <> "" Then
                    lbl_gross_margin_rate.Text = CDbl(row("GROSS_MARGIN_RATE")).ToString("#0.0") + "%"
                End If
            End If

            '商談メモ
            dg_memo.AutoGenerateColumns = False
            dg_memo.DataSource = selectMemo(select_business_cd).Tables(0)

        Catch ex As Exception
            Dim log As New clsLog
            log.outErrLog(ex.Message & vbCrLf & ex.StackTrace)
            ' Any failure while loading is logged, reported with message 90001, and then End stops
            ' the whole application, not just this dialog.
            ErrMsgDialog_2(getErrMsg("90001", ex))
            End
        End Try
    End Sub

    '顧客情報（参照）
    Private Sub btn_customer_info_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_customer_info.Click
        Try
            ' customer_cd is passed as Load left it, so it is empty when the business row was not
            ' found.
            Dim frm As New frm_business_coustomer_info
            frm.select_coustomer_cd = customer_cd
            frm.window_enable = False
            frm.ShowDialog()
            ' ShowDialog does not dispose the form on close, so it is disposed explicitly after
            ' the dialog returns.
            frm.Dispose()
        Catch ex As Exception
            Dim log As New clsLog
            log.outErrLog(ex.Message & vbCrLf & ex.StackTrace)
            ErrMsgDialog_2(getErrMsg("90001", ex))
            End
        End Try
    End Sub

    Private Sub btn_close_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_close.Click
        Me.Close()
    End Sub

End Class
