Partial Public Class frm_search_condition
    Inherits System.Windows.Forms.Form

#Region "工事"
    ''' <summary>
    ''' 工事の詳細検索条件を設定する。
    ''' </summary>
    ''' <param name="itemNumber">検索項目数</param>
    ''' <param name="selectindex">検索内容インデックス</param>
    ''' <param name="conditionindex">検索条件インデックス</param>
    ''' <param name="inputValue">入力値(出力)</param>
    ''' <param name="searchSQL">検索内容(出力)</param>
    Private Function setConstructionCond(itemNumber As Integer, selectindex As Integer, _
        conditionindex As String, ByRef inputValue As String, ByRef searchSQL As String) As String
        ' Any failure inside this block lands in the Catch below, which ends the application
        ' instead of returning. One example is a control name built from itemNumber that
        ' grp_construction does not hold: the lookup gives Nothing, and reading .Text from it
        ' throws. Another is month or day text that CType cannot turn into an Integer.
        Try
            '戻り値
            Dim ret As String = ""

            ' selectindex picks the column that is searched: 0 est.CONSTRUCTION_NAME, 1
            ' est.ESTIMATE_MONEY, 2 ord.LAST_ORDER_MONEY, 3 ord.ORDER_DATE, 4 bus.STATUS, 5
            ' est.ESTIMATOR, 6 bus.SALESMAN_NAME, 7 bus.RECEPTIONIST_NAME, 8 bus.DELIVERY_DATE, 9
            ' bus.CONSTRUCTION_FORM. itemNumber only chooses the numbered row of controls, so
            ' itemNumber 2 reads txt_construction_name_2. Any other selectindex leaves both ByRef
            ' outputs as the caller passed them.
            If selectindex = 0 Then
                '工事名

                '入力値
                inputValue = grp_construction.Controls("txt_construction_name_" & itemNumber).Text

                ' conditionindex arrives as a String and is matched against numeric case labels.
                ' Cases 0, 4 and 6 build the three LIKE shapes: contains is '%v%', starts with is
                ' 'v%' and ends with is '%v'. Cases 1, 5 and 7 are their NOT forms, and 2 and 3
                ' are exact comparisons. A value outside 0 to 7 sets no SQL, but inputValue still
                ' holds the text box contents.
                Select Case conditionindex
                    ' For input abc this gives AND est.CONSTRUCTION_NAME LIKE '%abc%' ESCAPE '#'.
                    ' The ESCAPE clause makes # the escape character of the pattern, so anything
                    ' the LIKE helper marks with # is matched literally.
                    Case 0
                        '"を含む"選択時
                        searchSQL = "AND est.CONSTRUCTION_NAME LIKE '%" & _
                            mdl_Common.escapeStrForLikeSearch(inputValue) & "%' ESCAPE '#'"
                    Case 1
                        '"を含まない"選択時
                        searchSQL = "AND est.CONSTRUCTION_NAME NOT LIKE '%" & _
                            mdl_Common.escapeStrForLikeSearch(inputValue) & "%' ESCAPE '#'"
                    ' Equality passes the value through escapeStr rather than the LIKE helper,
                    ' because = and <> do not treat % or _ as wildcards.
                    Case 2
                        '"と一致"選択時
                        searchSQL = "AND est.CONSTRUCTION_NAME = '" & mdl_Common.escapeStr(inputValue) & "'"
                    Case 3
                        '"と一致しない"選択時
                        searchSQL = "AND est.CONSTRUCTION_NAME <> '" & mdl_Common.escapeStr(inputValue) & "'"
                    ' Starts-with puts the wildcard only after the value. For abc the pattern is
                    ' 'abc%', so abcdef matches and xabc does not.
                    Case 4
                        '"で始まる"選択時
                        searchSQL = " AND est.CONSTRUCTION_NAME LIKE '" & mdl_Common.escapeStrForLikeSearch(inputValue) & "%' ESCAPE '#'"
                    Case 5
                        '"で始まらない"選択時
                        searchSQL = " AND est.CONSTRUCTION_NAME NOT LIKE '" & mdl_Common.escapeStrForLikeSearch(inputValue) & "%' ESCAPE '#'"
                    ' Ends-with is the mirror image. The pattern '%abc' matches xabc but not abcx.
                    Case 6
                        '"で終わる"選択時
                        searchSQL = " AND est.CONSTRUCTION_NAME LIKE '%" & mdl_Common.escapeStrForLikeSearch(inputValue) & "' ESCAPE '#'"
                    Case 7
                        '"で終わらない"選択時
                        searchSQL = " AND est.CONSTRUCTION_NAME NOT LIKE '%" & mdl_Common.escapeStrForLikeSearch(inputValue) & "' ESCAPE '#'"
                End Select
            ElseIf selectindex = 1 Then
                '工事見積額

                '入力値
                inputValue = grp_construction.Controls("txt_estimated_money_" & itemNumber).Text

                ' The amount is taken as raw text and compared as a quoted literal, with no
                ' numeric check here. Case 0 is an inclusive lower bound (>=) and case 1 an
                ' inclusive upper bound (<=), so 1000 under case 0 keeps rows whose amount is
                ' exactly 1000. A value outside 0 to 3 sets no SQL.
                Select Case conditionindex
                    Case 0
                        '"から"選択時
                        searchSQL = "AND est.ESTIMATE_MONEY >= '" & mdl_Common.escapeStr(inputValue) & "'"
                    Case 1
                        '"まで"選択時
                        searchSQL = "AND est.ESTIMATE_MONEY <= '" & mdl_Common.escapeStr(inputValue) & "'"
                    Case 2
                        '"と一致"選択時
                        searchSQL = "AND est.ESTIMATE_MONEY = '" & mdl_Common.escapeStr(inputValue) & "'"
                    Case 3
                        '"と一致しない"選択時
                        searchSQL = "AND est.ESTIMATE_MONEY <> '" & mdl_Common.escapeStr(inputValue) & "'"
                End Select

            ElseIf selectindex = 2 Then
                '工事契約額

                '入力値
                inputValue = grp_construction.Controls("txt_contract_money_" & itemNumber).Text

                ' This runs the same four comparisons as the estimate block, reading
                ' txt_contract_money_n and testing ord.LAST_ORDER_MONEY in place of
                ' est.ESTIMATE_MONEY.
                Select Case conditionindex
                    Case 0
                        '"から"選択時
                        searchSQL = "AND ord.LAST_ORDER_MONEY >= '" & mdl_Common.escapeStr(inputValue) & "'"
                    Case 1
                        '"まで"選択時
                        searchSQL = "AND ord.LAST_ORDER_MONEY <= '" & mdl_Common.escapeStr(inputValue) & "'"
                    Case 2
                        '"と一致"選択時
                        searchSQL = "AND ord.LAST_ORDER_MONEY = '" & mdl_Common.escapeStr(inputValue) & "'"
                    Case 3
                        '"と一致しない"選択時
                        searchSQL = "AND ord.LAST_ORDER_MONEY <> '" & mdl_Common.escapeStr(inputValue) & "'"
                End Select

            ElseIf selectindex = 3 Then
                '工事契約日

                '入力値
                Dim year As String = grp_construction.Controls("cmb_contract_year_" & itemNumber).Text
                Dim month As String = grp_construction.Controls("cmb_contract_month_" & itemNumber).Text
                ' The three combo texts are passed to getSearchType, whose result picks the date
                ' pattern below. They are also kept for rebuilding the display label after the SQL
                ' is chosen.
                Dim day As String = grp_construction.Controls("cmb_contract_day_" & itemNumber).Text

                ' The display block below shows which parts each returned code uses: 6 is year,
                ' month and day; 4 is year and month; 5 is month and day; 1 is year; 2 is month; 3
                ' is day. The SQL is built from inputValue as it stands after this call. Any other
                ' code sets no SQL and no label.
                Dim searchType As Integer = getSearchType(year, month, day, inputValue)
                '"と一致"選択時
                If conditionindex = 0 Then
                    Select Case searchType
                        ' A full date is compared directly with the column as a quoted literal.
                        Case 6
                            'yyyy/mm/dd
                            searchSQL = " AND ord.ORDER_DATE = '" & mdl_Common.escapeStr(inputValue) & "'"
                        ' CONVERT with style 111 renders the date as yyyy/mm/dd. SQL Server's
                        ' SUBSTRING counts from 1, so a start of 0 with length 8 returns only the
                        ' first 7 characters, yyyy/mm, and inputValue is compared with that.
                        Case 4
                            'yyyy/mm
                            searchSQL = " AND SUBSTRING(CONVERT(VARCHAR(100),ord.ORDER_DATE,111),0,8)" & _
                                " = '" & mdl_Common.escapeStr(inputValue) & "' "
                        ' Start 6 with length 5 takes characters 6 to 10 of yyyy/mm/dd, which is
                        ' mm/dd. This matches the same month and day in any year.
                        Case 5
                            'mm/dd
                            searchSQL = " AND SUBSTRING(CONVERT(VARCHAR(100),ord.ORDER_DATE,111),6,5)" & _
                                " = '" & mdl_Common.escapeStr(inputValue) & "' "
                        Case 1
                            'yyyy
                            searchSQL = " AND YEAR(ord.ORDER_DATE) = '" & mdl_Common.escapeStr(inputValue) & "' "
                        ' CType turns the month text into an Integer before it is quoted, so 05
                        ' becomes the literal '5'. Text that is not a number throws, and the Catch
                        ' ends the application.
                        Case 2
                            'mm
                            searchSQL = " AND MONTH(ord.ORDER_DATE) = '" & CType(inputValue, Integer) & "' "
                        Case 3
                            'dd
                            searchSQL = " AND DAY(ord.ORDER_DATE) = '" & CType(inputValue, Integer) & "' "
                    End Select

                    '"と一致しない"選択時
                ElseIf conditionindex = 1 Then
                    ' The not-equal branch repeats the six patterns of the equal branch with <>,
                    ' so a change to one pattern belongs in both branches.
                    Select Case searchType
                        Case 6
                            'yyyy/mm/dd
                            searchSQL = " AND ord.ORDER_DATE <> '" & mdl_Common.escapeStr(inputValue) & "'"
                        Case 4
                            'yyyy/mm
                            searchSQL = " AND SUBSTRING(CONVERT(VARCHAR(100),ord.ORDER_DATE,111),0,8)" & _
                                " <> '" & mdl_Common.escapeStr(inputValue) & "' "
                        Case 5
                            'mm/dd
                            searchSQL = " AND SUBSTRING(CONVERT(VARCHAR(100),ord.ORDER_DATE,111),6,5)" & _
                                " <> '" & mdl_Common.escapeStr(inputValue) & "' "
                        Case 1
                            'yyyy
                            searchSQL = " AND YEAR(ord.ORDER_DATE) <> '" & mdl_Common.escapeStr(inputValue) & "' "
                        Case 2
                            'mm
                            searchSQL = " AND MONTH(ord.ORDER_DATE) <> '" & CType(inputValue, Integer) & "' "
                        Case 3
                            'dd
                            searchSQL = " AND DAY(ord.ORDER_DATE) <> '" & CType(inputValue, Integer) & "' "
                    End Select

                    '"より前"選択時
                ElseIf conditionindex = 2 Then
                    ' Before accepts only codes 6, 4 and 1. For codes 5, 2 and 3 no SQL is set.
                    ' The year-month case compares text, which follows calendar order because
                    ' style 111 pads the month to two digits, provided inputValue is padded the
                    ' same way.
                    Select Case searchType
                        Case 6
                            'yyyy/mm/dd
                            searchSQL = " AND ord.ORDER_DATE < '" & mdl_Common.escapeStr(inputValue) & "'"
                        Case 4
                            'yyyy/mm
                            searchSQL = " AND SUBSTRING(CONVERT(VARCHAR(100),ord.ORDER_DATE,111),0,8)" & _
                                " < '" & mdl_Common.escapeStr(inputValue) & "' "
                        Case 1
                            'yyyy
                            searchSQL = " AND YEAR(ord.ORDER_DATE) < '" & mdl_Common.escapeStr(inputValue) & "' "
                    End Select
                    '"より後"選択時
                ElseIf conditionindex = 3 Then
                    ' After mirrors Before with a strict >, so a row dated exactly on the bound is
                    ' left out. It supports the same three codes.
                    Select Case searchType
                        Case 6
                            'yyyy/mm/dd
                            searchSQL = " AND ord.ORDER_DATE > '" & mdl_Common.escapeStr(inputValue) & "'"
                        Case 4
                            'yyyy/mm
                            searchSQL = " AND SUBSTRING(CONVERT(VARCHAR(100),ord.ORDER_DATE,111),0,8)" & _
                                " > '" & mdl_Common.escapeStr(inputValue) & "' "
                        Case 1
                            'yyyy
                            searchSQL = " AND YEAR(ord.ORDER_DATE) > '" & mdl_Common.escapeStr(inputValue) & "' "
                    End Select
                End If

                ' Once the SQL is chosen, inputValue is overwritten with a label built from the
                ' raw combo texts. Parts Y, M and D give Y年M月D日. The caller gets this label back
                ' in inputValue, not the SQL literal, and the label is set whatever conditionindex
                ' was.
                Select Case searchType
                    Case 6
                        'yyyy/mm/dd
                        inputValue = year & "年" & month & "月" & day & "日"
                    Case 4
                        'yyyy/mm
                        inputValue = year & "年" & month & "月"
                    Case 5
                        'mm/dd
                        inputValue = month & "月" & day & "日"
                    Case 1
                        'yyyy
                        inputValue = year & "年"
                    Case 2
                        'mm
                        inputValue = month & "月"
                    Case 3
                        'dd
                        inputValue = day & "日"
                End Select

            ElseIf selectindex = 4 Then
                '工事状況

                Dim statusCmb As ComboBox
                ' The SQL uses the combo's SelectedValue, while inputValue receives its displayed
                ' Text, so the stored key and the shown label can differ. When nothing is
                ' selected, SelectedValue is Nothing and concatenates as an empty string, giving
                ' STATUS = ''.
                statusCmb = CType(grp_construction.Controls("cmb_status_" & itemNumber), ComboBox)
                '入力値
                inputValue = grp_construction.Controls("cmb_status_" & itemNumber).Text

                ' Status supports only equal (0) and not equal (1). Any other condition sets no
                ' SQL.
                If conditionindex = 0 Then
                    '"と一致"選択時
                    searchSQL = "AND bus.STATUS = '" & statusCmb.SelectedValue & "'"
                ElseIf conditionindex = 1 Then
                    '"と一致しない"選択時
                    searchSQL = "AND bus.STATUS <> '" & statusCmb.SelectedValue & "'"
                End If

            ElseIf selectindex = 5 Then
                '積算
                '入力値
                inputValue = grp_construction.Controls("cmb_estimator_" & itemNumber).Text
                ' The estimator combo's displayed Text is matched with the same eight operators,
                ' in the same order, as the construction name above.
                Select Case conditionindex
                    Case 0
                        '"を含む"選択時
                        searchSQL = "AND est.ESTIMATOR LIKE '%" & _
                            mdl_Common.escapeStrForLikeSearch(inputValue) & "%' ESCAPE '#'"
                    Case 1
                        '"を含まない"選択時
                        searchSQL = "AND est.ESTIMATOR NOT LIKE '%" & _
                            mdl_Common.escapeStrForLikeSearch(inputValue) & "%' ESCAPE '#'"
                    Case 2
                        '"と一致"選択時
                        searchSQL = "AND est.ESTIMATOR = '" & mdl_Common.escapeStr(inputValue) & "'"
                    Case 3
                        '"と一致しない"選択時
                        searchSQL = "AND est.ESTIMATOR <> '" & mdl_Common.escapeStr(inputValue) & "'"
                    Case 4
                        '"で始まる"選択時
                        searchSQL = " AND est.ESTIMATOR LIKE '" & mdl_Common.escapeStrForLikeSearch(inputValue) & "%' ESCAPE '#'"
                    Case 5
                        '"で始まらない"選択時
                        searchSQL = " AND est.ESTIMATOR NOT LIKE '" & mdl_Common.escapeStrForLikeSearch(inputValue) & "%' ESCAPE '#'"
                    Case 6
                        '"で終わる"選択時
                        searchSQL = " AND est.ESTIMATOR LIKE '%" & mdl_Common.escapeStrForLikeSearch(inputValue) & "' ESCAPE '#'"
                    Case 7
                        '"で終わらない"選択時
                        searchSQL = " AND est.ESTIMATOR NOT LIKE '%" & mdl_Common.escapeStrForLikeSearch(inputValue) & "' ESCAPE '#'"
                End Select
            ElseIf selectindex = 6 Then
                '営業担当
                '入力値
                inputValue = grp_construction.Controls("cmb_eigyo_tanto_" & itemNumber).Text
                ' conditionindex 0 to 7 means the same operator in all four text blocks (name,
                ' estimator, salesman, receptionist). Here it is applied to bus.SALESMAN_NAME.
                Select Case conditionindex
                    Case 0
                        '"を含む"選択時
                        searchSQL = "AND bus.SALESMAN_NAME LIKE '%" & _
                            mdl_Common.escapeStrForLikeSearch(inputValue) & "%' ESCAPE '#'"
                    Case 1
                        '"を含まない"選択時
                        searchSQL = "AND bus.SALESMAN_NAME NOT LIKE '%" & _
                            mdl_Common.escapeStrForLikeSearch(inputValue) & "%' ESCAPE '#'"
                    Case 2
                        '"と一致"選択時
                        searchSQL = "AND bus.SALESMAN_NAME = '" & mdl_Common.escapeStr(inputValue) & "'"
                    Case 3
                        '"と一致しない"選択時
                        searchSQL = "AND bus.SALESMAN_NAME <> '" & mdl_Common.escapeStr(inputValue) & "'"
                    Case 4
                        '"で始まる"選択時
                        searchSQL = " AND bus.SALESMAN_NAME LIKE '" & mdl_Common.escapeStrForLikeSearch(inputValue) & "%' ESCAPE '#'"
                    Case 5
                        '"で始まらない"選択時
                        searchSQL = " AND bus.SALESMAN_NAME NOT LIKE '" & mdl_Common.escapeStrForLikeSearch(inputValue) & "%' ESCAPE '#'"
                    Case 6
                        '"で終わる"選択時
                        searchSQL = " AND bus.SALESMAN_NAME LIKE '%" & mdl_Common.escapeStrForLikeSearch(inputValue) & "' ESCAPE '#'"
                    Case 7
                        '"で終わらない"選択時
                        searchSQL = " AND bus.SALESMAN_NAME NOT LIKE '%" & mdl_Common.escapeStrForLikeSearch(inputValue) & "' ESCAPE '#'"
                End Select
            ElseIf selectindex = 7 Then
                '受担当
                '入力値
                inputValue = grp_construction.Controls("cmb_uke_tanto_" & itemNumber).Text
                ' This reads cmb_uke_tanto_n and matches bus.RECEPTIONIST_NAME with the same eight
                ' patterns.
                Select Case conditionindex
                    Case 0
                        '"を含む"選択時
                        searchSQL = "AND bus.RECEPTIONIST_NAME LIKE '%" & _
                            mdl_Common.escapeStrForLikeSearch(inputValue) & "%' ESCAPE '#'"
                    Case 1
                        '"を含まない"選択時
                        searchSQL = "AND bus.RECEPTIONIST_NAME NOT LIKE '%" & _
                            mdl_Common.escapeStrForLikeSearch(inputValue) & "%' ESCAPE '#'"
                    Case 2
                        '"と一致"選択時
                        searchSQL = "AND bus.RECEPTIONIST_NAME = '" & mdl_Common.escapeStr(inputValue) & "'"
                    Case 3
                        '"と一致しない"選択時
                        searchSQL = "AND bus.RECEPTIONIST_NAME <> '" & mdl_Common.escapeStr(inputValue) & "'"
                    Case 4
                        '"で始まる"選択時
                        searchSQL = " AND bus.RECEPTIONIST_NAME LIKE '" & mdl_Common.escapeStrForLikeSearch(inputValue) & "%' ESCAPE '#'"
                    Case 5
                        '"で始まらない"選択時
                        searchSQL = " AND bus.RECEPTIONIST_NAME NOT LIKE '" & mdl_Common.escapeStrForLikeSearch(inputValue) & "%' ESCAPE '#'"
                    Case 6
                        '"で終わる"選択時
                        searchSQL = " AND bus.RECEPTIONIST_NAME LIKE '%" & mdl_Common.escapeStrForLikeSearch(inputValue) & "' ESCAPE '#'"
                    Case 7
                        '"で終わらない"選択時
                        searchSQL = " AND bus.RECEPTIONIST_NAME NOT LIKE '%" & mdl_Common.escapeStrForLikeSearch(inputValue) & "' ESCAPE '#'"
                End Select
            ElseIf selectindex = 8 Then
                '納品日

                '入力値
                Dim year As String = grp_construction.Controls("cmb_delivery_year_" & itemNumber).Text
                Dim month As String = grp_construction.Controls("cmb_delivery_month_" & itemNumber).Text
                ' Delivery reads its own cmb_delivery_* combos and otherwise follows the
                ' contract-date logic against bus.DELIVERY_DATE.
                Dim day As String = grp_construction.Controls("cmb_delivery_day_" & itemNumber).Text

                ' The same codes apply here as in the contract-date block: 6 full date, 4
                ' year-month, 5 month-day, 1 year, 2 month, 3 day.
                Dim searchType As Integer = getSearchType(year, month, day, inputValue)
                '"と一致"選択時
                If conditionindex = 0 Then
                    Select Case searchType
                        Case 6
                            'yyyy/mm/dd
                            searchSQL = " AND bus.DELIVERY_DATE = '" & mdl_Common.escapeStr(inputValue) & "'"
                        ' As above, style 111 plus SUBSTRING from 0 with length 8 keeps yyyy/mm
                        ' for the comparison.
                        Case 4
                            'yyyy/mm
                            searchSQL = " AND SUBSTRING(CONVERT(VARCHAR(100),bus.DELIVERY_DATE,111),0,8)" & _
                                " = '" & mdl_Common.escapeStr(inputValue) & "' "
                        Case 5
                            'mm/dd
                            searchSQL = " AND SUBSTRING(CONVERT(VARCHAR(100),bus.DELIVERY_DATE,111),6,5)" & _
                                " = '" & mdl_Common.escapeStr(inputValue) & "' "
                        Case 1
                            'yyyy
                            searchSQL = " AND YEAR(bus.DELIVERY_DATE) = '" & mdl_Common.escapeStr(inputValue) & "' "
                        Case 2
                            'mm
                            searchSQL = " AND MONTH(bus.DELIVERY_DATE) = '" & CType(inputValue, Integer) & "' "
                        Case 3
                            'dd
                            searchSQL = " AND DAY(bus.DELIVERY_DATE) = '" & CType(inputValue, Integer) & "' "
                    End Select

                    '"と一致しない"選択時
                ElseIf conditionindex = 1 Then
                    Select Case searchType
                        Case 6
                            'yyyy/mm/dd
                            searchSQL = " AND bus.DELIVERY_DATE <> '" & mdl_Common.escapeStr(inputValue) & "'"
                        Case 4
                            'yyyy/mm
                            searchSQL = " AND SUBSTRING(CONVERT(VARCHAR(100),bus.DELIVERY_DATE,111),0,8)" & _
                                " <> '" & mdl_Common.escapeStr(inputValue) & "' "
                        Case 5
                            'mm/dd
                            searchSQL = " AND SUBSTRING(CONVERT(VARCHAR(100),bus.DELIVERY_DATE,111),6,5)" & _
                                " <> '" & mdl_Common.escapeStr(inputValue) & "' "
                        Case 1
                            'yyyy
                            searchSQL = " AND YEAR(bus.DELIVERY_DATE) <> '" & mdl_Common.escapeStr(inputValue) & "' "
                        Case 2
                            'mm
                            searchSQL = " AND MONTH(bus.DELIVERY_DATE) <> '" & CType(inputValue, Integer) & "' "
                        Case 3
                            'dd
                            searchSQL = " AND DAY(bus.DELIVERY_DATE) <> '" & CType(inputValue, Integer) & "' "
                    End Select

                    '"より前"選択時
                ElseIf conditionindex = 2 Then
                    ' As with contract dates, before and after set SQL only for codes 6, 4 and 1.
                    Select Case searchType
                        Case 6
                            'yyyy/mm/dd
                            searchSQL = " AND bus.DELIVERY_DATE < '" & mdl_Common.escapeStr(inputValue) & "'"
                        Case 4
                            'yyyy/mm
                            searchSQL = " AND SUBSTRING(CONVERT(VARCHAR(100),bus.DELIVERY_DATE,111),0,8)" & _
                                " < '" & mdl_Common.escapeStr(inputValue) & "' "
                        Case 1
                            'yyyy
                            searchSQL = " AND YEAR(bus.DELIVERY_DATE) < '" & mdl_Common.escapeStr(inputValue) & "' "
                    End Select
                    '"より後"選択時
                ElseIf conditionindex = 3 Then
                    Select Case searchType
                        Case 6
                            'yyyy/mm/dd
                            searchSQL = " AND bus.DELIVERY_DATE > '" & mdl_Common.escapeStr(inputValue) & "'"
                        Case 4
                            'yyyy/mm
                            searchSQL = " AND SUBSTRING(CONVERT(VARCHAR(100),bus.DELIVERY_DATE,111),0,8)" & _
                                " > '" & mdl_Common.escapeStr(inputValue) & "' "
                        Case 1
                            'yyyy
                            searchSQL = " AND YEAR(bus.DELIVERY_DATE) > '" & mdl_Common.escapeStr(inputValue) & "' "
                    End Select
                End If

                ' The label is rebuilt from the delivery combos in the same formats as for the
                ' contract date.
                Select Case searchType
                    Case 6
                        'yyyy/mm/dd
                        inputValue = year & "年" & month & "月" & day & "日"
                    Case 4
                        'yyyy/mm
                        inputValue = year & "年" & month & "月"
                    Case 5
                        'mm/dd
                        inputValue = month & "月" & day & "日"
                    Case 1
                        'yyyy
                        inputValue = year & "年"
                    Case 2
                        'mm
                        inputValue = month & "月"
                    Case 3
                        'dd
                        inputValue = day & "日"
                End Select
            ElseIf selectindex = 9 Then
                '施工方法

                Dim constName As ComboBox = CType(grp_construction.Controls("cmb_construction_form_" & itemNumber), ComboBox)
                '入力値
                inputValue = grp_construction.Controls("cmb_construction_form_" & itemNumber).Text

                ' Construction form compares the displayed Text through escapeStr, where status
                ' uses SelectedValue. Only conditions 0 and 1 set SQL.
                If conditionindex = 0 Then
                    '"と一致"選択時
                    searchSQL = "AND bus.CONSTRUCTION_FORM = '" & mdl_Common.escapeStr(inputValue) & "'"
                ElseIf conditionindex = 1 Then
                    '"と一致しない"選択時
                    searchSQL = "AND bus.CONSTRUCTION_FORM <> '" & mdl_Common.escapeStr(inputValue) & "'"
                End If
            End If

            ' The results travel back through the ByRef inputValue and searchSQL. The returned
            ' String is ret, set to an empty string at the top and not changed by any branch.
            Return ret
        Catch ex As Exception
            Dim errLog As New clsLog
            ' The exception's message and stack trace are written to the error log before anything
            ' is shown to the user.
            errLog.outErrLog(ex.Message + vbCrLf + ex.StackTrace)
            ' After the message for code 90001 is shown, the End statement stops the whole
            ' application at once. A failed call therefore never returns to its caller or raises
            ' an exception there.
            ErrMsgDialog_2(getErrMsg("90001", ex))
            End
        End Try
        Exit Function
    End Function

#End Region

End Class
