' Turns the construction search rows on this form into SQL text that narrows a larger query with
' EXISTS subqueries, one for each filled row. setConstructionCondRange reads two condition rows
' from grp_construction, finding their controls by name with the suffixes 51 and 52. It appends a
' correlated subquery for each row whose condition combo has a selection. The subqueries refer to
' the outer aliases bus, est, ord and cus, so the text only works when appended to a query that
' defines them. The money criteria quote the entered amount. The date criteria take a type code
' and comparison value through getSearchType, then replace inputValue with display text for the
' caller.
Partial Public Class frm_search_condition
    Inherits System.Windows.Forms.Form

#Region "検索条件設定：工事"

    ''' <summary>
    ''' 検索条件設定処理（工事）
    ''' </summary>
    ''' <param name="selectindex">選択コンボボックスインデックス</param>
    ''' <param name="inputValue">入力値</param>
    ''' <param name="searchSQL">検索SQL</param>
    ''' <remarks></remarks>
    Private Function setConstructionCondRange(ByVal selectindex As Integer, _
                                              ByRef inputValue As String, _
                                              ByRef searchSQL As String) As String

        ' Holds the condition combo's SelectedIndex as text; the comparisons with 0 to 3 below
        ' convert it back to a number, so "2" matches Condition = 2.
        Dim Condition As String
        ' Row counter, 1 or 2; adding 50 gives the control suffix, and the same number names the
        ' subquery alias TB1 or TB2.
        Dim CheckDate As Integer
        Dim errMsg As String
        Dim year As String
        Dim month As String
        Dim day As String
        ' Code returned by getSearchType that tells which date parts were entered; the Japanese
        ' comments on the Select Case branches name each one.
        Dim searchTypeCd As Integer

        ' Any exception in here, including a failed CInt on a month or day value, is logged and
        ' ends the application in the Catch block.
        Try
            '初期化
            errMsg = ""

            ' Cleared first so the fragment holds only the conditions from this call; when
            ' selectindex is not 1, 2, 3 or 8, nothing is appended and the caller receives an
            ' empty fragment.
            searchSQL = ""

            Select Case selectindex

                Case 1 '工事代金

                    ' Both rows are checked, so two filled rows give two EXISTS blocks joined by
                    ' AND, which lets a range be expressed, such as at least 100 in row 51 and at
                    ' most 500 in row 52.
                    For CheckDate = 1 To 2
                        ' A row with no condition chosen (SelectedIndex -1) adds nothing;
                        ' ControlCollection lookup by key ignores case, so "cmb_condition" here
                        ' and "cmb_Condition" below reach the same combo.
                        If CType(Me.grp_construction.Controls.Item("cmb_condition" & CStr(CheckDate + 50)), ComboBox).SelectedIndex <> -1 Then

                            Condition = CStr(CType(Me.grp_construction.Controls.Item("cmb_Condition" & CStr(CheckDate + 50)), ComboBox).SelectedIndex)

                            ' Using TB plus the row number as the alias keeps the two subqueries'
                            ' aliases distinct within one statement.
                            searchSQL = searchSQL & " AND EXISTS " & vbCrLf
                            searchSQL = searchSQL & " ( " & vbCrLf
                            searchSQL = searchSQL & "    SELECT TB" & CheckDate & ".BUSINESS_CD " & vbCrLf
                            ' The NOLOCK hint reads without taking shared locks, so rows from
                            ' uncommitted transactions can affect whether a match exists.
                            searchSQL = searchSQL & "    FROM TBL_ESTIMATE TB" & CheckDate & " (NOLOCK)" & vbCrLf
                            searchSQL = searchSQL & "    WHERE bus.BUSINESS_CD = TB" & CheckDate & ".BUSINESS_CD" & vbCrLf

                            ' inputValue is ByRef, so after the loop the caller holds the amount
                            ' text of the last row that had a condition.
                            inputValue = Me.grp_construction.Controls.Item("txt_order_money_" & CStr(CheckDate + 50)).Text

                            ' For the money rows, index 0 means at least, 1 at most, 2 equal and 3
                            ' not equal; the date cases below map the same indexes differently.
                            If Condition = 0 Then '以上

                                ' The amount is written as a quoted literal with each single quote
                                ' doubled, so a quote typed in the box stays inside the literal.
                                searchSQL = searchSQL & "AND est.ESTIMATE_MONEY >= '" & inputValue.Replace("'", "''") & "'"

                            ElseIf Condition = 1 Then '以下

                                searchSQL = searchSQL & "AND est.ESTIMATE_MONEY <= '" & inputValue.Replace("'", "''") & "'"

                            ElseIf Condition = 2 Then '＝

                                searchSQL = searchSQL & "AND est.ESTIMATE_MONEY = '" & inputValue.Replace("'", "''") & "'"

                            ElseIf Condition = 3 Then '≠

                                searchSQL = searchSQL & "AND est.ESTIMATE_MONEY <> '" & inputValue.Replace("'", "''") & "'"

                            End If

                            ' GROUP BY does not change whether the subquery returns rows, so
                            ' EXISTS is true whenever at least one matching row exists.
                            searchSQL = searchSQL & "    GROUP BY TB" & CheckDate & ".BUSINESS_CD" & vbCrLf
                            searchSQL = searchSQL & " ) " & vbCrLf

                        End If
                    Next


                ' Same pattern as the estimate case, but against TBL_ORDER and the outer
                ' ord.LAST_ORDER_MONEY column; it reads the same row controls with suffixes 51 and
                ' 52.
                Case 2 '受注代金

                    For CheckDate = 1 To 2
                        If CType(Me.grp_construction.Controls.Item("cmb_condition" & CStr(CheckDate + 50)), ComboBox).SelectedIndex <> -1 Then

                            Condition = CStr(CType(Me.grp_construction.Controls.Item("cmb_Condition" & CStr(CheckDate + 50)), ComboBox).SelectedIndex)

                            searchSQL = searchSQL & " AND EXISTS " & vbCrLf
                            searchSQL = searchSQL & " ( " & vbCrLf
                            searchSQL = searchSQL & "    SELECT TB" & CheckDate & ".BUSINESS_CD " & vbCrLf
                            searchSQL = searchSQL & "    FROM TBL_ORDER TB" & CheckDate & " (NOLOCK)" & vbCrLf
                            searchSQL = searchSQL & "    WHERE bus.BUSINESS_CD = TB" & CheckDate & ".BUSINESS_CD" & vbCrLf

                            inputValue = Me.grp_construction.Controls.Item("txt_order_money_" & CStr(CheckDate + 50)).Text

                            If Condition = 0 Then '以上

                                searchSQL = searchSQL & "AND ord.LAST_ORDER_MONEY >= '" & inputValue.Replace("'", "''") & "'"

                            ElseIf Condition = 1 Then '以下

                                searchSQL = searchSQL & "AND ord.LAST_ORDER_MONEY <= '" & inputValue.Replace("'", "''") & "'"

                            ElseIf Condition = 2 Then '＝

                                searchSQL = searchSQL & "AND ord.LAST_ORDER_MONEY = '" & inputValue.Replace("'", "''") & "'"

                            ElseIf Condition = 3 Then '≠

                                searchSQL = searchSQL & "AND ord.LAST_ORDER_MONEY <> '" & inputValue.Replace("'", "''") & "'"

                            End If

                            searchSQL = searchSQL & "    GROUP BY TB" & CheckDate & ".BUSINESS_CD" & vbCrLf
                            searchSQL = searchSQL & " ) " & vbCrLf

                        End If
                    Next

                ' Order date criteria: each row's year, month and day combos may be partly blank,
                ' and the comparison form follows whichever parts getSearchType reports.
                Case 3 '受注最終日付

                    For CheckDate = 1 To 2
                        year = Me.grp_construction.Controls.Item("cmb_year_" & CStr(CheckDate + 50)).Text
                        month = Me.grp_construction.Controls.Item("cmb_month_" & CStr(CheckDate + 50)).Text
                        day = Me.grp_construction.Controls.Item("cmb_day_" & CStr(CheckDate + 50)).Text

                        ' Called for every row before the selection check, so it runs even for a
                        ' row that will add nothing; the SQL below uses inputValue, as it stands
                        ' after this call, as the comparison literal.
                        searchTypeCd = getSearchType(year, month, day, inputValue)
                        If CType(Me.grp_construction.Controls.Item("cmb_condition" & CStr(CheckDate + 50)), ComboBox).SelectedIndex <> -1 Then

                            searchSQL = searchSQL & " AND EXISTS " & vbCrLf
                            searchSQL = searchSQL & " ( " & vbCrLf
                            searchSQL = searchSQL & "    SELECT TB" & CheckDate & ".BUSINESS_CD " & vbCrLf
                            searchSQL = searchSQL & "    FROM TBL_ORDER TB" & CheckDate & " (NOLOCK)" & vbCrLf
                            ' Unlike the money cases, this subquery is correlated on
                            ' ord.BUSINESS_CD rather than bus.BUSINESS_CD.
                            searchSQL = searchSQL & "    WHERE ord.BUSINESS_CD = TB" & CheckDate & ".BUSINESS_CD" & vbCrLf

                            Condition = CStr(CType(Me.grp_construction.Controls.Item("cmb_Condition" & CStr(CheckDate + 50)), ComboBox).SelectedIndex)

                            ' For dates, index 0 is equal, 1 not equal, 2 on or before and 3 on or
                            ' after.
                            If Condition = 0 Then ' "="
                                Select Case searchTypeCd
                                    Case 6 '年月日
                                        searchSQL = searchSQL & " AND ord.ORDER_DATE = '" & inputValue.Replace("'", "''") & "'"
                                    Case 4 '年月
                                        ' Style 111 formats the date as yyyy/mm/dd; SUBSTRING from
                                        ' position 0 with length 8 yields only the first 7
                                        ' characters, so 2015/04/23 becomes 2015/04 for a
                                        ' year-month match.
                                        searchSQL = searchSQL & " AND SUBSTRING(CONVERT(VARCHAR(100),ord.ORDER_DATE,111),0,8) = '" & inputValue.Replace("'", "''") & "' "
                                    Case 5 '月日
                                        ' Starting at character 6 and taking 5 characters gives
                                        ' the month and day, so 2015/04/23 becomes 04/23.
                                        searchSQL = searchSQL & " AND SUBSTRING(CONVERT(VARCHAR(100),ord.ORDER_DATE,111),6,5) = '" & inputValue.Replace("'", "''") & "' "
                                    Case 1 '年
                                        searchSQL = searchSQL & " AND YEAR(ord.ORDER_DATE) = '" & inputValue.Replace("'", "''") & "' "
                                    Case 2 '月
                                        ' CInt then CStr drops a leading zero, so a month of "04"
                                        ' is compared as '4' with MONTH(); non-numeric text throws
                                        ' and goes to the Catch block.
                                        searchSQL = searchSQL & " AND MONTH(ord.ORDER_DATE) = '" & CStr(CInt(inputValue)) & "' "
                                    Case 3 '日
                                        searchSQL = searchSQL & " AND DAY(ord.ORDER_DATE) = '" & CStr(CInt(inputValue)) & "' "
                                End Select

                            ElseIf Condition = 1 Then ' "≠"
                                Select Case searchTypeCd
                                    Case 6 '年月日
                                        searchSQL = searchSQL & " AND ord.ORDER_DATE <> '" & inputValue.Replace("'", "''") & "'"
                                    Case 4 '年月
                                        searchSQL = searchSQL & " AND SUBSTRING(CONVERT(VARCHAR(100),ord.ORDER_DATE,111),0,8) <> '" & inputValue.Replace("'", "''") & "' "
                                    Case 5 '月日
                                        searchSQL = searchSQL & " AND SUBSTRING(CONVERT(VARCHAR(100),ord.ORDER_DATE,111),6,5) <> '" & inputValue.Replace("'", "''") & "' "
                                    Case 1 '年
                                        searchSQL = searchSQL & " AND YEAR(ord.ORDER_DATE) <> '" & inputValue.Replace("'", "''") & "' "
                                    Case 2 '月
                                        searchSQL = searchSQL & " AND MONTH(ord.ORDER_DATE) <> '" & CStr(CInt(inputValue)) & "' "
                                    Case 3 '日
                                        searchSQL = searchSQL & " AND DAY(ord.ORDER_DATE) <> '" & CStr(CInt(inputValue)) & "' "
                                End Select

                            ElseIf Condition = 2 Then ' "<="
                                ' For on-or-before, only full dates, year-month and year add a
                                ' predicate; month-day, month or day alone leave the subquery with
                                ' just its join condition.
                                Select Case searchTypeCd
                                    Case 6 '年月日
                                        searchSQL = searchSQL & " AND ord.ORDER_DATE <= '" & inputValue.Replace("'", "''") & "'"
                                    Case 4 '年月
                                        searchSQL = searchSQL & " AND SUBSTRING(CONVERT(VARCHAR(100),ord.ORDER_DATE,111),0,8) <= '" & inputValue.Replace("'", "''") & "' "
                                    Case 1 '年
                                        searchSQL = searchSQL & " AND YEAR(ord.ORDER_DATE) <= '" & inputValue.Replace("'", "''") & "' "
                                End Select

                            ElseIf Condition = 3 Then ' ">="
                                ' The same applies to on-or-after: types 5, 2 and 3 append nothing
                                ' here.
                                Select Case searchTypeCd
                                    Case 6 '年月日
                                        searchSQL = searchSQL & " AND ord.ORDER_DATE >= '" & inputValue.Replace("'", "''") & "'"
                                    Case 4 '年月
                                        searchSQL = searchSQL & " AND SUBSTRING(CONVERT(VARCHAR(100),ord.ORDER_DATE,111),0,8) >= '" & inputValue.Replace("'", "''") & "' "
                                    Case 1 '年
                                        searchSQL = searchSQL & " AND YEAR(ord.ORDER_DATE) >= '" & inputValue.Replace("'", "''") & "' "
                                End Select
                            End If

                            searchSQL = searchSQL & "    GROUP BY TB" & CheckDate & ".BUSINESS_CD" & vbCrLf
                            searchSQL = searchSQL & " ) " & vbCrLf
                            searchSQL = searchSQL & "    " & vbCrLf

                            ' After the SQL is built, inputValue is replaced by Japanese display
                            ' text made from the raw combo texts, for example 2015年4月23日 for a
                            ' full date; the caller sees the text of the last selected row.
                            Select Case searchTypeCd
                                Case 6 '年月日
                                    inputValue = year & "年" & month & "月" & day & "日"
                                Case 4 '年月
                                    inputValue = year & "年" & month & "月"
                                Case 5 '月日
                                    inputValue = month & "月" & day & "日"
                                Case 1 '年
                                    inputValue = year & "年"
                                Case 2 '月
                                    inputValue = month & "月"
                                Case 3 '日
                                    inputValue = day & "日"
                            End Select
                        End If


                    Next

                ' Last delivery date criteria: the same date handling as the order date case, but
                ' the subquery runs over TBL_BUSINESS keyed by CUSTOMER_CD and compares the outer
                ' bus.DELIVERY_DATE.
                Case 8 '最終納品日付

                    For CheckDate = 1 To 2

                        year = Me.grp_construction.Controls.Item("cmb_year_" & CStr(CheckDate + 50)).Text
                        month = Me.grp_construction.Controls.Item("cmb_month_" & CStr(CheckDate + 50)).Text
                        day = Me.grp_construction.Controls.Item("cmb_day_" & CStr(CheckDate + 50)).Text

                        ' As above, the type code and literal come from this call for every row,
                        ' whether selected or not.
                        searchTypeCd = getSearchType(year, month, day, inputValue)

                        If CType(Me.grp_construction.Controls.Item("cmb_condition" & CStr(CheckDate + 50)), ComboBox).SelectedIndex <> -1 Then

                            searchSQL = searchSQL & " AND EXISTS " & vbCrLf
                            searchSQL = searchSQL & " ( " & vbCrLf
                            searchSQL = searchSQL & "    SELECT TB" & CheckDate & ".CUSTOMER_CD " & vbCrLf
                            searchSQL = searchSQL & "    FROM TBL_BUSINESS TB" & CheckDate & " (NOLOCK)" & vbCrLf
                            ' Correlated on cus.CUSTOMER_CD, so the outer query must expose a cus
                            ' alias as well as bus.
                            searchSQL = searchSQL & "    WHERE cus.CUSTOMER_CD = TB" & CheckDate & ".CUSTOMER_CD " & vbCrLf

                            Condition = CStr(CType(Me.grp_construction.Controls.Item("cmb_Condition" & CStr(CheckDate + 50)), ComboBox).SelectedIndex)
                            If Condition = 0 Then ' "="
                                Select Case searchTypeCd
                                    Case 6 '年月日
                                        searchSQL = searchSQL & " AND bus.DELIVERY_DATE = '" & inputValue.Replace("'", "''") & "'"
                                    Case 4 '年月
                                        searchSQL = searchSQL & " AND SUBSTRING(CONVERT(VARCHAR(100),bus.DELIVERY_DATE,111),0,8) = '" & inputValue.Replace("'", "''") & "' "
                                    Case 5 '月日
                                        searchSQL = searchSQL & " AND SUBSTRING(CONVERT(VARCHAR(100),bus.DELIVERY_DATE,111),6,5) = '" & inputValue.Replace("'", "''") & "' "
                                    Case 1 '年
                                        searchSQL = searchSQL & " AND YEAR(bus.DELIVERY_DATE) = '" & inputValue.Replace("'", "''") & "' "
                                    Case 2 '月
                                        ' Same leading-zero removal as for the order date month,
                                        ' and the same exception path for non-numeric text.
                                        searchSQL = searchSQL & " AND MONTH(bus.DELIVERY_DATE) = '" & CStr(CInt(inputValue)) & "' "
                                    Case 3 '日
                                        searchSQL = searchSQL & " AND DAY(bus.DELIVERY_DATE) = '" & CStr(CInt(inputValue)) & "' "
                                End Select

                            ElseIf Condition = 1 Then ' "≠"
                                Select Case searchTypeCd
                                    Case 6 '年月日
                                        searchSQL = searchSQL & " AND bus.DELIVERY_DATE <> '" & inputValue.Replace("'", "''") & "'"
                                    Case 4 '年月
                                        searchSQL = searchSQL & " AND SUBSTRING(CONVERT(VARCHAR(100),bus.DELIVERY_DATE,111),0,8) <> '" & inputValue.Replace("'", "''") & "' "
                                    Case 5 '月日
                                        searchSQL = searchSQL & " AND SUBSTRING(CONVERT(VARCHAR(100),bus.DELIVERY_DATE,111),6,5) <> '" & inputValue.Replace("'", "''") & "' "
                                    Case 1 '年
                                        searchSQL = searchSQL & " AND YEAR(bus.DELIVERY_DATE) <> '" & inputValue.Replace("'", "''") & "' "
                                    Case 2 '月
                                        searchSQL = searchSQL & " AND MONTH(bus.DELIVERY_DATE) <> '" & CStr(CInt(inputValue)) & "' "
                                    Case 3 '日
                                        searchSQL = searchSQL & " AND DAY(bus.DELIVERY_DATE) <> '" & CStr(CInt(inputValue)) & "' "
                                End Select

                            ElseIf Condition = 2 Then ' "<="
                                ' Only types 6, 4 and 1 add a predicate for on-or-before and
                                ' on-or-after; other types leave the subquery unfiltered beyond
                                ' the customer match.
                                Select Case searchTypeCd
                                    Case 6 '年月日
                                        searchSQL = searchSQL & " AND bus.DELIVERY_DATE <= '" & inputValue.Replace("'", "''") & "'"
                                    Case 4 '年月
                                        searchSQL = searchSQL & " AND SUBSTRING(CONVERT(VARCHAR(100),bus.DELIVERY_DATE,111),0,8) <= '" & inputValue.Replace("'", "''") & "' "
                                    Case 1 '年
                                        searchSQL = searchSQL & " AND YEAR(bus.DELIVERY_DATE) <= '" & inputValue.Replace("'", "''") & "' "
                                End Select

                            ElseIf Condition = 3 Then ' ">="
                                Select Case searchTypeCd
                                    Case 6 '年月日
                                        searchSQL = searchSQL & " AND bus.DELIVERY_DATE >= '" & inputValue.Replace("'", "''") & "'"
                                    Case 4 '年月
                                        searchSQL = searchSQL & " AND SUBSTRING(CONVERT(VARCHAR(100),bus.DELIVERY_DATE,111),0,8) >= '" & inputValue.Replace("'", "''") & "' "
                                    Case 1 '年
                                        searchSQL = searchSQL & " AND YEAR(bus.DELIVERY_DATE) >= '" & inputValue.Replace("'", "''") & "' "
                                End Select
                            End If

                            searchSQL = searchSQL & "    GROUP BY TB" & CheckDate & ".CUSTOMER_CD" & vbCrLf
                            searchSQL = searchSQL & " ) " & vbCrLf
                            searchSQL = searchSQL & "    " & vbCrLf

                            ' Display text replaces inputValue exactly as in the order date case,
                            ' so the last selected row's text is what the caller receives.
                            Select Case searchTypeCd
                                Case 6 '年月日
                                    inputValue = year & "年" & month & "月" & day & "日"
                                Case 4 '年月
                                    inputValue = year & "年" & month & "月"
                                Case 5 '月日
                                    inputValue = month & "月" & day & "日"
                                Case 1 '年
                                    inputValue = year & "年"
                                Case 2 '月
                                    inputValue = month & "月"
                                Case 3 '日
                                    inputValue = day & "日"
                            End Select
                        End If
                        Next
            End Select

            ' errMsg is never changed after initialisation, so a normal return is always an empty
            ' string.
            setConstructionCondRange = errMsg

        Catch ex As Exception
            ' The message and stack trace are logged before error 90001 is shown; the End
            ' statement afterwards stops the whole application, so no caller code runs after a
            ' failure.
            Dim clsLog As New clsLog
            clsLog.outErrLog(ex.Message & vbCrLf & ex.StackTrace)
            ErrMsgDialog_2(getErrMsg("90001", ex))
            End
        End Try
    End Function


#End Region

End Class
