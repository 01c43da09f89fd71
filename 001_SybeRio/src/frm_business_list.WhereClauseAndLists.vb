' Filtering and paging for the business list form. getWhereSentence reads the search controls (two
' text-field selectors, a start and end date, rank, inquiry kind, status, construction form and an
' amount comparison) and turns them into a string of " AND ..." SQL fragments. Each refresh*List
' method passes that string to a matching select* helper twice: first to get the total hit count,
' then with the list's current offset field to fetch one page into its grid. The paging buttons
' and the range label are driven by that offset and a page size of 1000000. The cell-click
' handlers lock the customer around an edit dialog or delete a business, then rebuild the
' condition string and refresh the affected lists.
Partial Public Class frm_business_list
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' 引き継がれる条件タグ
    ''' </summary>
    Friend Function getWhereSentence() As String
        ' Each selected control adds one fragment that begins with " AND ", and controls left at
        ' index 0 add nothing. The result is therefore either empty or starts with " AND ", so
        ' callers must place it after an existing WHERE condition. The index-to-column mappings
        ' below depend on the order of items in each combo box.
        Try
            Dim whereSentence As String ''条件タグ
            ''条件タグを作成
            whereSentence = ""

            ' date1 and date2 hold the joined year/month/day text from the combo boxes and are
            ' used only for the IsDate checks. The SQL literal is rebuilt from the same boxes, so
            ' it matches these strings.
            Dim date1 As String = ""
            Dim date2 As String = ""

            ''索引項目1
            If cmb_item_1.SelectedIndex > 0 Then
                '見積次種目
                If cmb_item_1.SelectedIndex = 1 Then
                    ' The first selector assigns instead of appending. This works only because
                    ' whereSentence is still empty at this point. Indexes 1 to 13 are fixed here,
                    ' while the memo and next-action items are matched through the CONDITION_MEMO
                    ' and CONDITION_NEXT_ACTION constants.
                    whereSentence = " AND cust.NAME "
                End If
                If cmb_item_1.SelectedIndex = 2 Then
                    whereSentence = " AND cust.NAME_KANA "
                End If
                If cmb_item_1.SelectedIndex = 3 Then
                    whereSentence = " AND cust.ADDRESS1 "
                End If
                If cmb_item_1.SelectedIndex = 4 Then
                    whereSentence = " AND cust.ADDRESS2 "
                End If
                If cmb_item_1.SelectedIndex = 5 Then
                    whereSentence = " AND cust.PHONE "
                End If
                If cmb_item_1.SelectedIndex = 6 Then
                    whereSentence = " AND house.HOUSE_NAME "
                End If
                If cmb_item_1.SelectedIndex = 7 Then
                    whereSentence = " AND house.ADDRESS "
                End If
                If cmb_item_1.SelectedIndex = 8 Then
                    whereSentence = " AND house.ADDRESS2 "
                End If
                If cmb_item_1.SelectedIndex = 9 Then
                    whereSentence = " AND house.COMMON_ID "
                End If
                If cmb_item_1.SelectedIndex = 10 Then
                    whereSentence = " AND intr.NAME "
                End If
                If cmb_item_1.SelectedIndex = 11 Then
                    whereSentence = " AND intr.NAME_KANA "
                End If
                If cmb_item_1.SelectedIndex = 12 Then
                    whereSentence = " AND busi.RECEPTIONIST_NAME "
                End If
                If cmb_item_1.SelectedIndex = 13 Then
                    whereSentence = " AND busi.SALESMAN_NAME "
                End If
                If cmb_item_1.SelectedIndex = CONDITION_MEMO Then
                    whereSentence = " AND tbl_memo.MEMO "
                End If
                If cmb_item_1.SelectedIndex = CONDITION_NEXT_ACTION Then
                    whereSentence = " AND tbl_memo.NEXT_ACTION "
                End If
                ' The text is wrapped in % on both sides, so it matches anywhere in the column.
                ' For a selected customer name, the fragment reads " AND cust.NAME  like
                ' '%<escaped text>%' ESCAPE '#'". The ESCAPE clause makes '#' the escape
                ' character, so any escaping done by escapeStrForLikeSearch has to use '#'.
                whereSentence = whereSentence & " like '%" + escapeStrForLikeSearch(txt_item_1_value.Text) & "%'" & " ESCAPE '#'"
            End If

            '追加索引項目
            If cmb_item_2.SelectedIndex > 0 Then
                '見込種目
                If cmb_item_2.SelectedIndex = 1 Then
                    ' The second selector appends and uses the same mapping as the first. If both
                    ' selectors choose the same column, two LIKE conditions are ANDed on it, so a
                    ' row must contain both texts.
                    whereSentence = whereSentence & " AND cust.NAME "
                End If
                If cmb_item_2.SelectedIndex = 2 Then
                    whereSentence = whereSentence & " AND cust.NAME_KANA "
                End If
                If cmb_item_2.SelectedIndex = 3 Then
                    whereSentence = whereSentence & " AND cust.ADDRESS1 "
                End If
                If cmb_item_2.SelectedIndex = 4 Then
                    whereSentence = whereSentence & " AND cust.ADDRESS2 "
                End If
                If cmb_item_2.SelectedIndex = 5 Then
                    whereSentence = whereSentence & " AND cust.PHONE "
                End If
                If cmb_item_2.SelectedIndex = 6 Then
                    whereSentence = whereSentence & " AND house.HOUSE_NAME "
                End If
                If cmb_item_2.SelectedIndex = 7 Then
                    whereSentence = whereSentence & " AND house.ADDRESS "
                End If
                If cmb_item_2.SelectedIndex = 8 Then
                    whereSentence = whereSentence & " AND house.ADDRESS2 "
                End If
                If cmb_item_2.SelectedIndex = 9 Then
                    whereSentence = whereSentence & " AND house.COMMON_ID "
                End If
                If cmb_item_2.SelectedIndex = 10 Then
                    whereSentence = whereSentence & " AND intr.NAME "
                End If
                If cmb_item_2.SelectedIndex = 11 Then
                    whereSentence = whereSentence & " AND intr.NAME_KANA "
                End If
                If cmb_item_2.SelectedIndex = 12 Then
                    whereSentence = whereSentence & " AND busi.RECEPTIONIST_NAME "
                End If
                If cmb_item_2.SelectedIndex = 13 Then
                    whereSentence = whereSentence & " AND busi.SALESMAN_NAME "
                End If
                If cmb_item_2.SelectedIndex = CONDITION_MEMO Then
                    whereSentence = whereSentence & " AND tbl_memo.MEMO "
                End If
                If cmb_item_2.SelectedIndex = CONDITION_NEXT_ACTION Then
                    whereSentence = whereSentence & " AND tbl_memo.NEXT_ACTION "
                End If
                whereSentence = whereSentence & " like '%" + escapeStrForLikeSearch(txt_item_2_value.Text) & "%'" & " ESCAPE '#'"
            End If


            ''開始日付
            date1 = cmb_date1_year.Text & "/" & cmb_date1_month.Text & "/" & cmb_date1_day.Text
            ' The start-date filter needs both a chosen column and a joined string that IsDate
            ' accepts. If the date is invalid, the filter is dropped without a message. The VB And
            ' here is not short-circuit, so both checks always run.
            If cmb_date_1.SelectedIndex > 0 And IsDate(date1) Then
                '見込次種目
                If cmb_date_1.SelectedIndex = 1 Then
                    ' The column names have no trailing space because the comparison text appended
                    ' after them begins with one.
                    whereSentence = whereSentence & " AND busi.RECEPTIONIST_DATE"
                End If
                If cmb_date_1.SelectedIndex = 2 Then
                    whereSentence = whereSentence & " AND est.ESTIMATE_DATE"
                End If
                If cmb_date_1.SelectedIndex = 3 Then
                    whereSentence = whereSentence & " AND est.ORDER_EXPECTED_DATE"
                End If
                If cmb_date_1.SelectedIndex = 4 Then
                    whereSentence = whereSentence & " AND ord.ORDER_DATE"
                End If
                If cmb_date_1.SelectedIndex = 5 Then
                    whereSentence = whereSentence & " AND est.COMPLETION_EXPECTED_DATE"
                End If
                If cmb_date_1.SelectedIndex = 6 Then
                    whereSentence = whereSentence & " AND can.CANCEL_DATE"
                End If
                If cmb_date_1.SelectedIndex = 7 Then
                    whereSentence = whereSentence & " AND stop.STOP_DATE"
                End If
                If cmb_date_1.SelectedIndex = 8 Then
                    whereSentence = whereSentence & " AND busi.DELIVERY_DATE"
                End If
                If cmb_date_1.SelectedIndex = 9 Then
                    whereSentence = whereSentence & " AND ord.EXPECTED_RECEIPT_DATE_1"
                End If
                If cmb_date_1.SelectedIndex = 10 Then
                    whereSentence = whereSentence & " AND ord.EXPECTED_RECEIPT_DATE_2"
                End If
                If cmb_date_1.SelectedIndex = 11 Then
                    whereSentence = whereSentence & " AND ord.EXPECTED_RECEIPT_DATE_3"
                End If
                If cmb_date_1.SelectedIndex = 12 Then
                    whereSentence = whereSentence & " AND ord.EXPECTED_RECEIPT_DATE_4"
                End If
                If cmb_date_1.SelectedIndex = 13 Then
                    whereSentence = whereSentence & " AND ord.EXPECTED_RECEIPT_DATE_5"
                End If
                ' This is an inclusive lower bound on the chosen column. The date is sent as a
                ' quoted year/month/day text literal and is not converted to a date type first.
                whereSentence = whereSentence & " >= '" & cmb_date1_year.Text & "/" & cmb_date1_month.Text & "/" & cmb_date1_day.Text & "'"

            End If
            ''終了日付
            date2 = cmb_date2_year.Text & "/" & cmb_date2_month.Text & "/" & cmb_date2_day.Text
            ' The end-date filter follows the same rules and gives an inclusive upper bound. Its
            ' column is chosen separately, so the start and end bounds can apply to different date
            ' columns.
            If cmb_date_2.SelectedIndex > 0 And IsDate(date2) Then
                '見込次種目
                If cmb_date_2.SelectedIndex = 1 Then
                    whereSentence = whereSentence & " AND busi.RECEPTIONIST_DATE"
                End If
                If cmb_date_2.SelectedIndex = 2 Then
                    whereSentence = whereSentence & " AND est.ESTIMATE_DATE"
                End If
                If cmb_date_2.SelectedIndex = 3 Then
                    whereSentence = whereSentence & " AND est.ORDER_EXPECTED_DATE"
                End If
                If cmb_date_2.SelectedIndex = 4 Then
                    whereSentence = whereSentence & " AND ord.ORDER_DATE"
                End If
                If cmb_date_2.SelectedIndex = 5 Then
                    whereSentence = whereSentence & " AND est.COMPLETION_EXPECTED_DATE"
                End If
                If cmb_date_2.SelectedIndex = 6 Then
                    whereSentence = whereSentence & " AND can.CANCEL_DATE"
                End If
                If cmb_date_2.SelectedIndex = 7 Then
                    whereSentence = whereSentence & " AND stop.STOP_DATE"
                End If
                If cmb_date_2.SelectedIndex = 8 Then
                    whereSentence = whereSentence & " AND busi.DELIVERY_DATE"
                End If
                If cmb_date_2.SelectedIndex = 9 Then
                    whereSentence = whereSentence & " AND ord.EXPECTED_RECEIPT_DATE_1"
                End If
                If cmb_date_2.SelectedIndex = 10 Then
                    whereSentence = whereSentence & " AND ord.EXPECTED_RECEIPT_DATE_2"
                End If
                If cmb_date_2.SelectedIndex = 11 Then
                    whereSentence = whereSentence & " AND ord.EXPECTED_RECEIPT_DATE_3"
                End If
                If cmb_date_2.SelectedIndex = 12 Then
                    whereSentence = whereSentence & " AND ord.EXPECTED_RECEIPT_DATE_4"
                End If
                If cmb_date_2.SelectedIndex = 13 Then
                    whereSentence = whereSentence & " AND ord.EXPECTED_RECEIPT_DATE_5"
                End If
                whereSentence = whereSentence & " <= '" & cmb_date2_year.Text & "/" & cmb_date2_month.Text & "/" & cmb_date2_day.Text & "'"
            End If

            'ランク
            If cmb_rank.SelectedIndex > 0 Then
                ' Rank, inquiry kind and construction form are exact matches on the displayed
                ' combo text after escapeStr.
                whereSentence = whereSentence & " AND busi.rank='" & escapeStr(cmb_rank.Text) & "'"
            End If

            '引合区分
            If cmb_inquiry_kind.SelectedIndex > 0 Then
                whereSentence = whereSentence & " AND busi.INQUIRY_DIV='" & escapeStr(cmb_inquiry_kind.Text) & "'"
            End If

            'ステータス
            If cmb_status.SelectedIndex > 0 Then
                ' Status is the exception: the displayed text is turned into a stored code by
                ' getStatusCode instead of being escaped and compared as text.
                whereSentence = whereSentence & " AND busi.STATUS='" & getStatusCode(cmb_status.Text) & "'"
            End If

            '工事形態
            If cmb_construction_form.SelectedIndex > 0 Then
                whereSentence = whereSentence & " AND busi.CONSTRUCTION_FORM='" & escapeStr(cmb_construction_form.Text) & "'"
            End If


            ' The amount filter is applied only when a comparison is chosen and the amount box
            ' passes IsNumeric; otherwise it is dropped without notice. The number is appended
            ' without quotes, so it is compared as a numeric literal.
            If cmb_money.SelectedIndex > 0 Then
                If IsNumeric(txt_money.Text) = True And cmb_money_condition.SelectedIndex > 0 Then
                    Dim con As String = ""

                    ' The comparison operator comes from the condition combo. Index 1 and 2 use
                    ' the CONDITION_OVER and CONDITION_UNDER constants, and index 3 is plain
                    ' equality. The outer check already requires an index above 0.
                    If cmb_money_condition.SelectedIndex = 1 Then
                        con = CONDITION_OVER
                    ElseIf cmb_money_condition.SelectedIndex = 2 Then
                        con = CONDITION_UNDER
                    ElseIf cmb_money_condition.SelectedIndex = 3 Then
                        con = "="
                    End If
                    If cmb_money.SelectedIndex = 1 Then
                        ' CDec parses the text with the current culture, and ToString with
                        ' InvariantCulture writes it with '.' as the decimal separator. So 1500.5
                        ' always reaches the SQL as 1500.5, whatever the machine's locale.
                        whereSentence = whereSentence & " AND est.ESTIMATE_MONEY " & con & CDec(txt_money.Text).ToString(System.Globalization.CultureInfo.InvariantCulture)
                    End If
                    If cmb_money.SelectedIndex = 2 Then
                        whereSentence = whereSentence & " AND ord.LAST_ORDER_MONEY " & con & CDec(txt_money.Text).ToString(System.Globalization.CultureInfo.InvariantCulture)
                    End If
                    If cmb_money.SelectedIndex = 3 Then
                        ' Index 3 and 4 compare a difference of two columns instead of a single
                        ' column, here the estimate amount minus the estimate cost.
                        whereSentence = whereSentence & " AND (est.ESTIMATE_MONEY - est.COST) " & con & CDec(txt_money.Text).ToString(System.Globalization.CultureInfo.InvariantCulture)
                    End If
                    If cmb_money.SelectedIndex = 4 Then
                        whereSentence = whereSentence & " AND (ord.LAST_ORDER_MONEY - ord.COST) " & con & CDec(txt_money.Text).ToString(System.Globalization.CultureInfo.InvariantCulture)
                    End If
                End If
            End If

            ' The value is returned both through the function name and with Return. Either way the
            ' caller receives the joined fragments, or an empty string when nothing is selected.
            getWhereSentence = whereSentence
            Return getWhereSentence

        Catch ex As Exception
            ' On any failure, the error is logged and shown, and then End stops the whole
            ' application. A caller therefore never gets a partial condition string back.
            Dim log As New clsLog
            log.outErrLog(ex.Message & vbCrLf & ex.StackTrace)
            ErrMsgDialog_2(getErrMsg("90001", ex))
            End
        End Try

    End Function

    ''' <summary>
    ''' 折衝中リストの検索、表示
    ''' </summary>
    Sub refreshNegoList(ByVal whereSentence As String)
        ' The page offset negotiations_count is kept on the form, and the back and next buttons
        ' are set from it. The grid columns are predefined, so AutoGenerateColumns is turned off
        ' to keep the data table from adding its own columns.
        Try
            dg_negotiations.AutoGenerateColumns = False
            ' The one-argument overload returns the total number of matching rows. The count is
            ' shown in the label and then read back from the label text as a number.
            lbl_nego_search_count.Text = selectNegotiations(whereSentence)
            Dim searchCount As Integer = CLng(lbl_nego_search_count.Text)
            ' The page size is 1000000. On the first page, back is always disabled, and next is
            ' enabled only when the total is larger than one page. For example, 1500000 hits
            ' enable next, while exactly 1000000 hits do not.
            If negotiations_count = 0 Then
                If searchCount > 1000000 Then
                    btn_negotiations_back.Enabled = False
                    btn_negotiations_next.Enabled = True
                Else
                    btn_negotiations_back.Enabled = False
                    btn_negotiations_next.Enabled = False
                End If
            Else
                ' On a later page, next stays enabled only while rows remain past this page. For
                ' example, with offset 1000000 and 1500000 hits, 2000000 >= 1500000 disables next
                ' and leaves back enabled.
                If negotiations_count + 1000000 >= searchCount Then
                    btn_negotiations_back.Enabled = True
                    btn_negotiations_next.Enabled = False
                ElseIf negotiations_count + 1000000 < searchCount Then
                    btn_negotiations_back.Enabled = True
                    btn_negotiations_next.Enabled = True
                End If
            End If

            ' The two-argument overload fetches the page that starts at the current offset. The
            ' grid is rebound only when a table comes back, so an empty DataSet leaves the
            ' previous binding in place.
            Dim ds As DataSet = selectNegotiations(whereSentence, negotiations_count)
            If ds.Tables.Count > 0 Then
                dg_negotiations.DataSource = ds.Tables(0)
            End If
            ' The range label shows 1-based row numbers. For example, offset 1000000 with 250 rows
            ' on the page gives "1000001～1000250", and an empty grid clears the label.
            If dg_negotiations.Rows.Count = 0 Then
                lbl_nego_view_range.Text = ""
            Else
                If negotiations_count = 0 Then
                    lbl_nego_view_range.Text = "1～" & dg_negotiations.Rows.Count
                Else
                    lbl_nego_view_range.Text = negotiations_count + 1 & "～" & negotiations_count + dg_negotiations.Rows.Count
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
    ''' 受注リストの検索、表示
    ''' </summary>
    Sub refreshOrderList(ByVal whereSentence As String)
        Try
            dg_order.AutoGenerateColumns = False
            ' This follows the same count, paging, fetch and range steps as the negotiations list,
            ' using order_count as the offset and selectOrderList as the query.
            lbl_order_search_count.Text = selectOrderList(whereSentence)
            Dim searchCount As Integer = CLng(lbl_order_search_count.Text)
            If order_count = 0 Then

                If searchCount > 1000000 Then
                    btn_order_back.Enabled = False
                    btn_order_next.Enabled = True
                Else
                    btn_order_back.Enabled = False
                    btn_order_next.Enabled = False
                End If
            Else
                ' With the offset at 0 this branch is never reached. At least one earlier page
                ' exists here, so back is always enabled.
                If order_count + 1000000 >= searchCount Then
                    btn_order_back.Enabled = True
                    btn_order_next.Enabled = False
                ElseIf order_count + 1000000 < searchCount Then
                    btn_order_back.Enabled = True
                    btn_order_next.Enabled = True
                End If
            End If

            Dim ds As DataSet = selectOrderList(whereSentence, order_count)
            If ds.Tables.Count > 0 Then
                dg_order.DataSource = ds.Tables(0)
            End If
            If dg_order.Rows.Count = 0 Then
                lbl_order_view_range.Text = ""
            Else
                If order_count = 0 Then
                    lbl_order_view_range.Text = "1～" & dg_order.Rows.Count
                Else
                    lbl_order_view_range.Text = order_count + 1 & "～" & order_count + dg_order.Rows.Count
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
    ''' 納品案件リストの検索、表示
    ''' </summary>
    Sub refreshDeliveryList(ByVal whereSentence As String)
        Try
            dg_delivery.AutoGenerateColumns = False
            ' This is the delivery list version of the same pattern, with delivery_count as the
            ' offset and selectDelivery supplying both the count and the page.
            lbl_delivery_search_count.Text = selectDelivery(whereSentence)
            Dim searchCount As Integer = CLng(lbl_delivery_search_count.Text)
            If delivery_count = 0 Then

                If searchCount > 1000000 Then
                    btn_delivery_back.Enabled = False
                    btn_delivery_next.Enabled = True
                Else
                    btn_delivery_back.Enabled = False
                    btn_delivery_next.Enabled = False
                End If
            Else
                If delivery_count + 1000000 >= searchCount Then
                    btn_delivery_back.Enabled = True
                    btn_delivery_next.Enabled = False
                ElseIf delivery_count + 1000000 < searchCount Then
                    btn_delivery_back.Enabled = True
                    btn_delivery_next.Enabled = True
                End If
            End If


            Dim ds As DataSet = selectDelivery(whereSentence, delivery_count)
            If ds.Tables.Count > 0 Then
                dg_delivery.DataSource = ds.Tables(0)
            End If
            If dg_delivery.Rows.Count = 0 Then
                lbl_delivery_view_range.Text = ""
            Else
                If delivery_count = 0 Then
                    lbl_delivery_view_range.Text = "1～" & dg_delivery.Rows.Count
                Else
                    ' The end of the range is the offset plus the number of rows actually
                    ' returned, so a short last page shows its true final row number.
                    lbl_delivery_view_range.Text = delivery_count + 1 & "～" & delivery_count + dg_delivery.Rows.Count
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
    ''' 失注案件リストの検索、表示
    ''' </summary>
    Sub refreshCancelList(ByVal whereSentence As String)
        Try
            dg_cancel.AutoGenerateColumns = False
            ' This is the cancelled-business list version, with cancel_count as the offset and
            ' selectCancel as the query.
            lbl_cancel_search_count.Text = selectCancel(whereSentence)
            Dim searchCount As Integer = CLng(lbl_cancel_search_count.Text)
            If cancel_count = 0 Then

                If searchCount > 1000000 Then
                    btn_cancel_back.Enabled = False
                    btn_cancel_next.Enabled = True
                Else
                    btn_cancel_back.Enabled = False
                    btn_cancel_next.Enabled = False
                End If
            Else
                If cancel_count + 1000000 >= searchCount Then
                    btn_cancel_back.Enabled = True
                    btn_cancel_next.Enabled = False
                ElseIf cancel_count + 1000000 < searchCount Then
                    btn_cancel_back.Enabled = True
                    btn_cancel_next.Enabled = True
                End If
            End If

            ' The same whereSentence is sent to both the count and the page query, so the count
            ' and the visible rows are based on the same filter.
            Dim ds As DataSet = selectCancel(whereSentence, cancel_count)
            If ds.Tables.Count > 0 Then
                dg_cancel.DataSource = ds.Tables(0)
            End If
            If dg_cancel.Rows.Count = 0 Then
                lbl_cancel_view_range.Text = ""
            Else
                If cancel_count = 0 Then
                    lbl_cancel_view_range.Text = "1～" & dg_cancel.Rows.Count
                Else
                    lbl_cancel_view_range.Text = cancel_count + 1 & "～" & cancel_count + dg_cancel.Rows.Count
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
    ''' 全案件リストの検索、表示
    ''' </summary>
    Sub refreshAllList(ByVal whereSentence As String)
        Try
            dg_all.AutoGenerateColumns = False
            ' This is the all-business list version, with all_count as the offset and selectAll as
            ' the query.
            lbl_all_search_count.Text = selectAll(whereSentence)
            Dim searchCount As Integer = CLng(lbl_all_search_count.Text)
            If all_count = 0 Then

                If searchCount > 1000000 Then
                    btn_all_back.Enabled = False
                    btn_all_next.Enabled = True
                Else
                    btn_all_back.Enabled = False
                    btn_all_next.Enabled = False
                End If
            Else
                If all_count + 1000000 >= searchCount Then
                    btn_all_back.Enabled = True
                    btn_all_next.Enabled = False
                ElseIf all_count + 1000000 < searchCount Then
                    btn_all_back.Enabled = True
                    btn_all_next.Enabled = True
                End If
            End If

            ' Every list receives the same condition string, so all five tabs apply the same
            ' search criteria.
            Dim ds As DataSet = selectAll(whereSentence, all_count)
            If ds.Tables.Count > 0 Then
                dg_all.DataSource = ds.Tables(0)
            End If
            If dg_all.Rows.Count = 0 Then
                lbl_all_view_range.Text = ""
            Else

                If all_count = 0 Then
                    lbl_all_view_range.Text = "1～" & dg_all.Rows.Count
                Else
                    lbl_all_view_range.Text = all_count + 1 & "～" & all_count + dg_all.Rows.Count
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
    ''' Clicks in the negotiations grid either open the inquiry edit dialog (col_detail) or delete
    ''' the business (col_del). The locked flag records whether this handler took a customer lock,
    ''' so the error path releases only a lock it actually holds.
    ''' </summary>
    Private Sub dg_negotiations_CellContentClick(sender As System.Object, e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dg_negotiations.CellContentClick
        Dim locked As Boolean = False
        Try
            ' Only the named button columns react to a click. RowIndex >= 0 skips clicks on the
            ' header row.
            If dg_negotiations.Columns(e.ColumnIndex).Name = "col_detail" And e.RowIndex >= 0 Then

                '変更中の場合
                Dim lockFlg As Boolean = checkLockCustomer(dg_negotiations.Rows(e.RowIndex).Cells("col_customer_cd").Value)
                ' If another user already holds the customer, the handler stops before taking a
                ' lock. Nothing is opened and locked stays False.
                If lockFlg = True Then
                    ErrMsgDialog("他のユーザが変更中です。")
                    Exit Sub
                End If

                '変更中
                LockCustomer(dg_negotiations.Rows(e.RowIndex).Cells("col_customer_cd").Value)
                ' From this point on, any exception must release the lock. Setting the flag
                ' straight after locking lets the Catch block do that.
                locked = True

                Dim dlg As New frm_inquiry_edit
                dlg.select_customer_cd = dg_negotiations.Rows(e.RowIndex).Cells("col_customer_cd").Value
                dlg.select_business_cd = dg_negotiations.Rows(e.RowIndex).Cells("col_business_cd").Value
                dlg.lbl_coustomer_name.Text = dg_negotiations.Rows(e.RowIndex).Cells("col_customer_name").Value
                dlg.lbl_phone.Text = dg_negotiations.Rows(e.RowIndex).Cells("col_phone").Value
                dlg.lbl_house_name.Text = dg_negotiations.Rows(e.RowIndex).Cells("col_house_name").Value
                dlg.select_house_cd = dg_negotiations.Rows(e.RowIndex).Cells("col_house_cd").Value
                Dim FLG As Integer = 0
                ' FLG records whether the dialog ended with OK before the dialog is disposed. Only
                ' OK triggers a refresh.
                If dlg.ShowDialog = Windows.Forms.DialogResult.OK Then
                    FLG = 1
                End If
                dlg.Dispose()
                If FLG = 1 Then
                    ' An edit may move a business between stages, so the condition string is
                    ' rebuilt from the current controls and all five lists are refreshed, each at
                    ' its own current offset.
                    Dim whereSentence As String = getWhereSentence()
                    refreshNegoList(whereSentence)
                    refreshOrderList(whereSentence)
                    refreshDeliveryList(whereSentence)
                    refreshCancelList(whereSentence)
                    refreshAllList(whereSentence)
                End If
                ' Buttons are re-evaluated even when the dialog was cancelled, before the lock is
                ' released.
                btnEnable()

                '変更中解除
                locked = False
                ' The flag is cleared before unLockCustomer is called. If the unlock throws, the
                ' Catch block then does not call it a second time.
                unLockCustomer()

            ElseIf dg_negotiations.Columns(e.ColumnIndex).Name = "col_del" And e.RowIndex >= 0 Then

                Dim YesNo As Integer
                ' The confirmation text names the salesman in the clicked row. Deletion goes ahead
                ' only when OK is pressed.
                YesNo = MsgBox("担当者" & dg_negotiations.Rows(e.RowIndex).Cells("col_salesman").Value & "の" & "折衝中情報を削除します。よろしいですか？", MsgBoxStyle.Exclamation + MsgBoxStyle.OkCancel, "引合情報削除確認")
                If YesNo = MsgBoxResult.Ok Then
                    ' After deleting, only the negotiations and all-business lists are refreshed.
                    ' No lock is taken on this path.
                    deleteAll_Inquiry(dg_negotiations.Rows(e.RowIndex).Cells("col_business_cd").Value)
                    Dim whereSentence As String = getWhereSentence()
                    refreshNegoList(whereSentence)
                    refreshAllList(whereSentence)
                    btnEnable()

                End If
            End If

        Catch ex As Exception
            ' The lock is released only if it was taken and not already released. The error is
            ' then logged and shown, and the application ends.
            If locked Then unLockCustomer()
            Dim log As New clsLog
            log.outErrLog(ex.Message & vbCrLf & ex.StackTrace)
            ErrMsgDialog_2(getErrMsg("90001", ex))
            End
        End Try
    End Sub

    ''' <summary>
    ''' This is the order grid version of the negotiations handler. It uses the same lock, dialog,
    ''' refresh and unlock order, but opens the order form and passes it only the business code.
    ''' </summary>
    Private Sub dg_order_CellContentClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dg_order.CellContentClick
        Dim locked As Boolean = False
        Try
            If dg_order.Columns(e.ColumnIndex).Name = "col_order_detail" And e.RowIndex >= 0 Then

                '変更中の場合
                Dim lockFlg As Boolean = checkLockCustomer(dg_order.Rows(e.RowIndex).Cells("col_order_customer_cd").Value)
                If lockFlg = True Then
                    ErrMsgDialog("他のユーザが変更中です。")
                    ' When the customer is locked by someone else, the handler exits without
                    ' locking and locked stays False.
                    Exit Sub
                End If

                '変更中
                LockCustomer(dg_order.Rows(e.RowIndex).Cells("col_order_customer_cd").Value)
                locked = True

                Dim dlg As New frm_order
                dlg.select_business_cd = dg_order.Rows(e.RowIndex).Cells("col_order_business_cd").Value
                Dim FLG As Integer = 0
                If dlg.ShowDialog() = Windows.Forms.DialogResult.OK Then
                    FLG = 1
                End If
                dlg.Dispose()

                ' As with the negotiations grid, only an OK result rebuilds the conditions and
                ' refreshes all five lists.
                If FLG = 1 Then
                    Dim whereSentence As String = getWhereSentence()
                    refreshNegoList(whereSentence)
                    refreshOrderList(whereSentence)
                    refreshDeliveryList(whereSentence)
                    refreshCancelList(whereSentence)
                    refreshAllList(whereSentence)
                End If
                btnEnable()

                '変更中解除
                locked = False
                ' The flag is cleared first so that a failure inside unLockCustomer does not lead
                ' to a second unlock from the Catch block.
                unLockCustomer()

            ElseIf dg_order.Columns(e.ColumnIndex).Name = "col_order_del" And e.RowIndex >= 0 Then

                Dim YesNo As Integer
                YesNo = MsgBox("担当者" & dg_order.Rows(e.RowIndex).Cells("col_order_salesman").Value & "の" & "受注情報を削除します。よろしいですか？", MsgBoxStyle.Exclamation + MsgBoxStyle.OkCancel, "受注情報削除確認")
                If YesNo = MsgBoxResult.Ok Then
                    ' Deleting from the order grid refreshes only the order list and the
                    ' all-business list.
                    deleteAll_Inquiry(dg_order.Rows(e.RowIndex).Cells("col_order_business_cd").Value)
                    Dim whereSentence As String = getWhereSentence()
                    refreshOrderList(whereSentence)
                    refreshAllList(whereSentence)
                    btnEnable()
                End If
            End If
        Catch ex As Exception
            ' The lock is released only when it is still held, and then the application stops
            ' through End.
            If locked Then unLockCustomer()
            Dim log As New clsLog
            log.outErrLog(ex.Message & vbCrLf & ex.StackTrace)
            ErrMsgDialog_2(getErrMsg("90001", ex))
            End
        End Try
    End Sub

End Class
