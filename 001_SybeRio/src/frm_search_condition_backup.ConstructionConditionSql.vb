Partial Public Class frm_search_condition_backup
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' 工事条件取得
    ''' </summary>
    ''' <param name="itemNumber">項目数</param>
    ''' <param name="selectindex">検索項目index取得</param>
    ''' <param name="conditionindex">検索条件index取得</param>
    Private Function setConstructionCond(ByVal itemNumber As Integer, ByVal selectindex As Integer, ByVal conditionindex As String, ByRef inputValue As String, ByRef searchSQL As String) As String

        ' Every branch reads its control with Controls(name) on grp_construction, which only looks
        ' at direct children. If a control for the given itemNumber is missing, Nothing comes
        ' back, reading Text throws, and the Catch ends the application.
        Try
            ' The function always returns this empty string. Its real results go back through the
            ' ByRef inputValue, which holds the text shown for the condition, and searchSQL, which
            ' holds the clause. When no selectindex or conditionindex branch matches, searchSQL
            ' keeps whatever the caller passed in.
            Dim errMsg = ""

            '工事名
            If selectindex = 0 Then
                ' conditionindex is a String compared with numbers, so VB converts it to a number
                ' for each test. A non-numeric value throws and ends in the Catch. For text fields
                ' the order is 0 contains, 1 does not contain, 2 equals, 3 differs, 4 starts with,
                ' 5 does not start with, 6 ends with, 7 does not end with.
                inputValue = grp_construction.Controls("txt_construction_name_" & itemNumber).Text

                If conditionindex = 0 Then
                    ' ESCAPE '#' makes # the escape character of the pattern, so a # placed before
                    ' %, _ or [ in the escaped input is matched literally. For input "A%B" the
                    ' clause only matches names that contain that exact text, provided the helper
                    ' escaped the %.
                    searchSQL = "AND est.CONSTRUCTION_NAME LIKE '%" & escapeStrForLikeSearch(inputValue) & "%' ESCAPE '#'"
                ElseIf conditionindex = 1 Then
                    searchSQL = "AND est.CONSTRUCTION_NAME NOT LIKE '%" & escapeStrForLikeSearch(inputValue) & "%' ESCAPE '#'"
                ElseIf conditionindex = 2 Then
                    searchSQL = "AND est.CONSTRUCTION_NAME = '" & escapeStr(inputValue) & "'"
                ElseIf conditionindex = 3 Then
                    searchSQL = "AND est.CONSTRUCTION_NAME <> '" & escapeStr(inputValue) & "'"
                ElseIf conditionindex = 4 Then
                    ' Conditions 4 to 7 differ from 0 and 1 only in where the % wildcard goes:
                    ' after the value for starts-with, before it for ends-with. For "Tanaka", 4
                    ' builds LIKE 'Tanaka%' and 6 builds LIKE '%Tanaka'.
                    searchSQL = " AND est.CONSTRUCTION_NAME LIKE '" & escapeStrForLikeSearch(inputValue) & "%' ESCAPE '#'"
                ElseIf conditionindex = 5 Then
                    searchSQL = " AND est.CONSTRUCTION_NAME NOT LIKE '" & escapeStrForLikeSearch(inputValue) & "%' ESCAPE '#'"
                ElseIf conditionindex = 6 Then
                    searchSQL = " AND est.CONSTRUCTION_NAME LIKE '%" & escapeStrForLikeSearch(inputValue) & "' ESCAPE '#'"
                ElseIf conditionindex = 7 Then
                    searchSQL = " AND est.CONSTRUCTION_NAME NOT LIKE '%" & escapeStrForLikeSearch(inputValue) & "' ESCAPE '#'"
                End If
                '見積金額
            ElseIf selectindex = 1 Then
                inputValue = grp_construction.Controls("txt_estimated_money_" & itemNumber).Text

                If conditionindex = 0 Then
                    ' Money fields offer only four conditions: 0 at least, 1 at most, 2 equal, 3
                    ' not equal. The typed text goes in as a quoted literal, so the database
                    ' compares it with ESTIMATE_MONEY.
                    searchSQL = "AND est.ESTIMATE_MONEY >= '" & escapeStr(inputValue) & "'"
                ElseIf conditionindex = 1 Then
                    searchSQL = "AND est.ESTIMATE_MONEY <= '" & escapeStr(inputValue) & "'"
                ElseIf conditionindex = 2 Then
                    searchSQL = "AND est.ESTIMATE_MONEY = '" & escapeStr(inputValue) & "'"
                ElseIf conditionindex = 3 Then
                    searchSQL = "AND est.ESTIMATE_MONEY <> '" & escapeStr(inputValue) & "'"
                End If
                '受注金額
            ElseIf selectindex = 2 Then
                inputValue = grp_construction.Controls("txt_contract_money_" & itemNumber).Text

                If conditionindex = 0 Then
                    ' This branch has the same four comparisons as the estimate branch, but it
                    ' uses the order table's LAST_ORDER_MONEY and the txt_contract_money_n box.
                    searchSQL = "AND ord.LAST_ORDER_MONEY >= '" & escapeStr(inputValue) & "'"
                ElseIf conditionindex = 1 Then
                    searchSQL = "AND ord.LAST_ORDER_MONEY <= '" & escapeStr(inputValue) & "'"
                ElseIf conditionindex = 2 Then
                    searchSQL = "AND ord.LAST_ORDER_MONEY = '" & escapeStr(inputValue) & "'"
                ElseIf conditionindex = 3 Then
                    searchSQL = "AND ord.LAST_ORDER_MONEY <> '" & escapeStr(inputValue) & "'"
                End If
                '受注日
            ElseIf selectindex = 3 Then
                ' Year, month and day come from the contract-date combos. Each year combo starts
                ' with a blank entry, so any of the three parts may be empty.
                Dim strYear As String = grp_construction.Controls("cmb_contract_year_" & itemNumber).Text
                Dim strMonth As String = grp_construction.Controls("cmb_contract_month_" & itemNumber).Text
                Dim strDay As String = grp_construction.Controls("cmb_contract_day_" & itemNumber).Text
                ' getSearchType fills inputValue and returns a code for which parts were given.
                ' The label cases below show the mapping: 6 is year, month and day; 4 is year and
                ' month; 5 is month and day; 1 is year only; 2 is month only; 3 is day only.
                Dim idx As Integer = getSearchType(strYear, strMonth, strDay, inputValue) '日付あいまい検索

                If conditionindex = 0 Then
                    ' Only conditions 0 (equal) and 1 (not equal) handle all six date shapes. For
                    ' any idx not listed, searchSQL stays unchanged.
                    Select Case idx
                        Case 6
                            searchSQL = " AND ord.ORDER_DATE = '" & escapeStr(inputValue) & "'"
                        Case 4
                            ' CONVERT style 111 gives yyyy/mm/dd, for example 2024/05/11.
                            ' SUBSTRING starting at 0 with length 8 returns the first 7
                            ' characters, "2024/05", so year-month input must take that form to
                            ' match.
                            searchSQL = " AND SUBSTRING(CONVERT(VARCHAR(100),ord.ORDER_DATE,111),0,8) = '" & escapeStr(inputValue) & "' "
                        Case 5
                            ' Starting at character 6, five characters of "2024/05/11" give
                            ' "05/11", so month-day input is compared in mm/dd form.
                            searchSQL = " AND SUBSTRING(CONVERT(VARCHAR(100),ord.ORDER_DATE,111),6,5) = '" & escapeStr(inputValue) & "' "
                        Case 1
                            searchSQL = " AND YEAR(ord.ORDER_DATE) = '" & escapeStr(inputValue) & "' "
                        Case 2
                            ' Month-only and day-only values are passed through CInt, so "05"
                            ' becomes 5 and the clause reads MONTH(...) = '5'. Text that is not a
                            ' number throws and ends in the Catch.
                            searchSQL = " AND MONTH(ord.ORDER_DATE) = '" & CInt(inputValue) & "' "
                        Case 3
                            searchSQL = " AND DAY(ord.ORDER_DATE) = '" & CInt(inputValue) & "' "
                    End Select
                ElseIf conditionindex = 1 Then   '次と一致しない
                    Select Case idx
                        Case 6
                            searchSQL = " AND ord.ORDER_DATE <> '" & escapeStr(inputValue) & "'"
                        Case 4
                            searchSQL = " AND SUBSTRING(CONVERT(VARCHAR(100),ord.ORDER_DATE,111),0,8) <> '" & escapeStr(inputValue) & "' "
                        Case 5
                            searchSQL = " AND SUBSTRING(CONVERT(VARCHAR(100),ord.ORDER_DATE,111),6,5) <> '" & escapeStr(inputValue) & "' "
                        Case 1
                            searchSQL = " AND YEAR(ord.ORDER_DATE) <> '" & escapeStr(inputValue) & "' "
                        Case 2
                            searchSQL = " AND MONTH(ord.ORDER_DATE) <> '" & CInt(inputValue) & "' "
                        Case 3
                            searchSQL = " AND DAY(ord.ORDER_DATE) <> '" & CInt(inputValue) & "' "
                    End Select
                ElseIf conditionindex = 2 Then   '前まで(年月以下は稼働していない)
                    ' Before and after (conditions 2 and 3) cover only full dates, year-month and
                    ' year-only. For month-day, month-only or day-only input, no case matches and
                    ' searchSQL keeps the caller's value.
                    Select Case idx
                        Case 6
                            searchSQL = " AND ord.ORDER_DATE < '" & escapeStr(inputValue) & "'"
                        Case 4
                            searchSQL = " AND SUBSTRING(CONVERT(VARCHAR(100),ord.ORDER_DATE,111),0,8) < '" & escapeStr(inputValue) & "' "
                        Case 1
                            searchSQL = " AND YEAR(ord.ORDER_DATE) < '" & escapeStr(inputValue) & "' "
                    End Select
                ElseIf conditionindex = 3 Then   '後(年月以下は稼働していない)
                    Select Case idx
                        Case 6
                            searchSQL = " AND ord.ORDER_DATE > '" & escapeStr(inputValue) & "'"
                        Case 4
                            searchSQL = " AND SUBSTRING(CONVERT(VARCHAR(100),ord.ORDER_DATE,111),0,8) > '" & escapeStr(inputValue) & "' "
                        Case 1
                            searchSQL = " AND YEAR(ord.ORDER_DATE) > '" & escapeStr(inputValue) & "' "
                    End Select
                End If

                '選択された日付によって変更
                Select Case idx
                    ' This relabelling has to come after the SQL is built, because the clauses
                    ' above use the raw inputValue from getSearchType. From here on inputValue is
                    ' display text, for example "2024年05月11日" for a full date.
                    Case 6
                        inputValue = strYear & "年" & strMonth & "月" & strDay & "日"
                    Case 4
                        inputValue = strYear & "年" & strMonth & "月"
                    Case 5
                        inputValue = strMonth & "月" & strDay & "日"
                    Case 1
                        inputValue = strYear & "年"
                    Case 2
                        inputValue = strMonth & "月"
                    Case 3
                        inputValue = strDay & "日"
                End Select
                '状態
            ElseIf selectindex = 4 Then
                ' The clause uses SelectedValue, which is STATUS_CD because form load bound these
                ' combos with that ValueMember. inputValue keeps the shown status name for
                ' display.
                Dim cmbStatus As ComboBox = DirectCast(Me.grp_construction.Controls("cmb_status_" & itemNumber), ComboBox)
                inputValue = grp_construction.Controls("cmb_status_" & itemNumber).Text

                If conditionindex = 0 Then
                    ' Only equal and not equal exist for status. Any other conditionindex leaves
                    ' searchSQL unchanged.
                    searchSQL = "AND bus.STATUS = '" & cmbStatus.SelectedValue & "'"
                ElseIf conditionindex = 1 Then
                    searchSQL = "AND bus.STATUS <> '" & cmbStatus.SelectedValue & "'"
                End If
                '見積担当
            ElseIf selectindex = 5 Then
                ' The estimator is matched by the combo's shown name text, using the same eight
                ' text conditions as the construction name.
                inputValue = grp_construction.Controls("cmb_estimator_" & itemNumber).Text

                If conditionindex = 0 Then
                    searchSQL = "AND est.ESTIMATOR LIKE '%" & escapeStrForLikeSearch(inputValue) & "%' ESCAPE '#'"
                ElseIf conditionindex = 1 Then
                    searchSQL = "AND est.ESTIMATOR NOT LIKE '%" & escapeStrForLikeSearch(inputValue) & "%' ESCAPE '#'"
                ElseIf conditionindex = 2 Then
                    searchSQL = "AND est.ESTIMATOR = '" & escapeStr(inputValue) & "'"
                ElseIf conditionindex = 3 Then
                    searchSQL = "AND est.ESTIMATOR <> '" & escapeStr(inputValue) & "'"
                ElseIf conditionindex = 4 Then
                    searchSQL = " AND est.ESTIMATOR LIKE '" & escapeStrForLikeSearch(inputValue) & "%' ESCAPE '#'"
                ElseIf conditionindex = 5 Then
                    searchSQL = " AND est.ESTIMATOR NOT LIKE '" & escapeStrForLikeSearch(inputValue) & "%' ESCAPE '#'"
                ElseIf conditionindex = 6 Then
                    searchSQL = " AND est.ESTIMATOR LIKE '%" & escapeStrForLikeSearch(inputValue) & "' ESCAPE '#'"
                ElseIf conditionindex = 7 Then
                    searchSQL = " AND est.ESTIMATOR NOT LIKE '%" & escapeStrForLikeSearch(inputValue) & "' ESCAPE '#'"
                End If
                '営業担当
            ElseIf selectindex = 6 Then
                ' The salesperson text is tested against bus.SALESMAN_NAME, the business table,
                ' not the estimate table.
                inputValue = grp_construction.Controls("cmb_eigyo_tanto_" & itemNumber).Text

                If conditionindex = 0 Then
                    searchSQL = "AND bus.SALESMAN_NAME LIKE '%" & escapeStrForLikeSearch(inputValue) & "%' ESCAPE '#'"
                ElseIf conditionindex = 1 Then
                    searchSQL = "AND bus.SALESMAN_NAME NOT LIKE '%" & escapeStrForLikeSearch(inputValue) & "%' ESCAPE '#'"
                ElseIf conditionindex = 2 Then
                    searchSQL = "AND bus.SALESMAN_NAME = '" & escapeStr(inputValue) & "'"
                ElseIf conditionindex = 3 Then
                    searchSQL = "AND bus.SALESMAN_NAME <> '" & escapeStr(inputValue) & "'"
                ElseIf conditionindex = 4 Then
                    searchSQL = " AND bus.SALESMAN_NAME LIKE '" & escapeStrForLikeSearch(inputValue) & "%' ESCAPE '#'"
                ElseIf conditionindex = 5 Then
                    searchSQL = " AND bus.SALESMAN_NAME NOT LIKE '" & escapeStrForLikeSearch(inputValue) & "%' ESCAPE '#'"
                ElseIf conditionindex = 6 Then
                    searchSQL = " AND bus.SALESMAN_NAME LIKE '%" & escapeStrForLikeSearch(inputValue) & "' ESCAPE '#'"
                ElseIf conditionindex = 7 Then
                    searchSQL = " AND bus.SALESMAN_NAME NOT LIKE '%" & escapeStrForLikeSearch(inputValue) & "' ESCAPE '#'"
                End If
                '受付担当
            ElseIf selectindex = 7 Then
                ' Receptionist conditions follow the same eight-way text pattern, against
                ' bus.RECEPTIONIST_NAME.
                inputValue = grp_construction.Controls("cmb_uke_tanto_" & itemNumber).Text

                If conditionindex = 0 Then
                    searchSQL = "AND bus.RECEPTIONIST_NAME LIKE '%" & escapeStrForLikeSearch(inputValue) & "%' ESCAPE '#'"
                ElseIf conditionindex = 1 Then
                    searchSQL = "AND bus.RECEPTIONIST_NAME NOT LIKE '%" & escapeStrForLikeSearch(inputValue) & "%' ESCAPE '#'"
                ElseIf conditionindex = 2 Then
                    searchSQL = "AND bus.RECEPTIONIST_NAME = '" & escapeStr(inputValue) & "'"
                ElseIf conditionindex = 3 Then
                    searchSQL = "AND bus.RECEPTIONIST_NAME <> '" & escapeStr(inputValue) & "'"
                ElseIf conditionindex = 4 Then
                    searchSQL = " AND bus.RECEPTIONIST_NAME LIKE '" & escapeStrForLikeSearch(inputValue) & "%' ESCAPE '#'"
                ElseIf conditionindex = 5 Then
                    searchSQL = " AND bus.RECEPTIONIST_NAME NOT LIKE '" & escapeStrForLikeSearch(inputValue) & "%' ESCAPE '#'"
                ElseIf conditionindex = 6 Then
                    searchSQL = " AND bus.RECEPTIONIST_NAME LIKE '%" & escapeStrForLikeSearch(inputValue) & "' ESCAPE '#'"
                ElseIf conditionindex = 7 Then
                    searchSQL = " AND bus.RECEPTIONIST_NAME NOT LIKE '%" & escapeStrForLikeSearch(inputValue) & "' ESCAPE '#'"
                End If
                '納品日
            ElseIf selectindex = 8 Then
                ' Delivery date repeats the order-date logic step for step, using the
                ' cmb_delivery_* combos and bus.DELIVERY_DATE. A change to one date branch usually
                ' needs the same change in the other.
                Dim strYear As String = grp_construction.Controls("cmb_delivery_year_" & itemNumber).Text
                Dim strMonth As String = grp_construction.Controls("cmb_delivery_month_" & itemNumber).Text
                Dim strDay As String = grp_construction.Controls("cmb_delivery_day_" & itemNumber).Text
                ' As for the order date, idx tells which of year, month and day were given, and
                ' inputValue receives the value to compare.
                Dim idx As Integer = getSearchType(strYear, strMonth, strDay, inputValue) '日付あいまい検索

                If conditionindex = 0 Then
                    Select Case idx
                        Case 6
                            searchSQL = " AND bus.DELIVERY_DATE = '" & escapeStr(inputValue) & "'"
                        Case 4
                            searchSQL = " AND SUBSTRING(CONVERT(VARCHAR(100),bus.DELIVERY_DATE,111),0,8) = '" & escapeStr(inputValue) & "' "
                        Case 5
                            searchSQL = " AND SUBSTRING(CONVERT(VARCHAR(100),bus.DELIVERY_DATE,111),6,5) = '" & escapeStr(inputValue) & "' "
                        Case 1
                            searchSQL = " AND YEAR(bus.DELIVERY_DATE) = '" & escapeStr(inputValue) & "' "
                        Case 2
                            searchSQL = " AND MONTH(bus.DELIVERY_DATE) = '" & CInt(inputValue) & "' "
                        Case 3
                            searchSQL = " AND DAY(bus.DELIVERY_DATE) = '" & CInt(inputValue) & "' "
                    End Select
                ElseIf conditionindex = 1 Then   '次と一致しない
                    Select Case idx
                        Case 6
                            searchSQL = " AND bus.DELIVERY_DATE <> '" & escapeStr(inputValue) & "'"
                        Case 4
                            searchSQL = " AND SUBSTRING(CONVERT(VARCHAR(100),bus.DELIVERY_DATE,111),0,8) <> '" & escapeStr(inputValue) & "' "
                        Case 5
                            searchSQL = " AND SUBSTRING(CONVERT(VARCHAR(100),bus.DELIVERY_DATE,111),6,5) <> '" & escapeStr(inputValue) & "' "
                        Case 1
                            searchSQL = " AND YEAR(bus.DELIVERY_DATE) <> '" & escapeStr(inputValue) & "' "
                        Case 2
                            searchSQL = " AND MONTH(bus.DELIVERY_DATE) <> '" & CInt(inputValue) & "' "
                        Case 3
                            searchSQL = " AND DAY(bus.DELIVERY_DATE) <> '" & CInt(inputValue) & "' "
                    End Select
                ElseIf conditionindex = 2 Then   '前まで(年月以下は稼働していない)
                    ' As above, before-delivery only handles full dates, year-month and year-only
                    ' input.
                    Select Case idx
                        Case 6
                            searchSQL = " AND bus.DELIVERY_DATE < '" & escapeStr(inputValue) & "'"
                        Case 4
                            searchSQL = " AND SUBSTRING(CONVERT(VARCHAR(100),bus.DELIVERY_DATE,111),0,8) < '" & escapeStr(inputValue) & "' "
                        Case 1
                            searchSQL = " AND YEAR(bus.DELIVERY_DATE) < '" & escapeStr(inputValue) & "' "
                    End Select
                ElseIf conditionindex = 3 Then   '後(年月以下は稼働していない)
                    Select Case idx
                        Case 6
                            searchSQL = " AND bus.DELIVERY_DATE > '" & escapeStr(inputValue) & "'"
                        Case 4
                            searchSQL = " AND SUBSTRING(CONVERT(VARCHAR(100),bus.DELIVERY_DATE,111),0,8) > '" & escapeStr(inputValue) & "' "
                        Case 1
                            searchSQL = " AND YEAR(bus.DELIVERY_DATE) > '" & escapeStr(inputValue) & "' "
                    End Select
                End If

                '選択された日付によって変更
                Select Case idx
                    ' The display label is built only after the SQL, so the raw value has already
                    ' been used in the clause.
                    Case 6
                        inputValue = strYear & "年" & strMonth & "月" & strDay & "日"
                    Case 4
                        inputValue = strYear & "年" & strMonth & "月"
                    Case 5
                        inputValue = strMonth & "月" & strDay & "日"
                    Case 1
                        inputValue = strYear & "年"
                    Case 2
                        inputValue = strMonth & "月"
                    Case 3
                        inputValue = strDay & "日"
                End Select
                '工法
            ElseIf selectindex = 9 Then
                ' This clause compares the combo's shown name text with CONSTRUCTION_FORM, not the
                ' SEQ that form load set as ValueMember.
                Dim cmbConstructionForm As ComboBox = DirectCast(Me.grp_construction.Controls("cmb_construction_form_" & itemNumber), ComboBox)
                inputValue = grp_construction.Controls("cmb_construction_form_" & itemNumber).Text

                If conditionindex = 0 Then
                    searchSQL = "AND bus.CONSTRUCTION_FORM = '" & escapeStr(inputValue) & "'"
                ElseIf conditionindex = 1 Then
                    searchSQL = "AND bus.CONSTRUCTION_FORM <> '" & escapeStr(inputValue) & "'"
                End If
            End If

            Return errMsg
        Catch ex As Exception
            ' The error is logged with its stack trace before the modal dialog, and End then stops
            ' the whole application, so no partial clause is returned to the caller.
            Call (New clsLog).outErrLog(ex.Message & vbCrLf & ex.StackTrace)
            ErrMsgDialog_2(getErrMsg("90001", ex))
            End
        End Try
    End Function

End Class
