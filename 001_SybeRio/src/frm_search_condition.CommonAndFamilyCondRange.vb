Partial Public Class frm_search_condition
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Turns up to two rows of condition controls in grp_customer into SQL fragments. Each row
    ''' whose condition combo has a selection adds one "AND EXISTS (...)" clause to searchSQL.
    ''' Because both clauses are ANDed, a range takes two rows: for example, row 1 "&gt;=" 1980 and
    ''' row 2 "&lt;=" 1989 on the year. Index 9 filters on TBL_CUSTOMER birthdays and index 15 on
    ''' order totals; any other index leaves searchSQL empty.
    ''' </summary>
    Private Function setCommonCondRange(ByVal selectindex As Integer, ByRef inputValue As String, ByRef searchSQL As String) As String

        Dim strMsg As String
        Dim i As Integer

        Dim tempYear As String
        Dim tempMonth As String
        Dim tempDay As String
        ' The code returned by getSearchType chooses the comparison: 1 year, 2 month, 3 day, 4
        ' year/month, 5 month/day, 6 full date.
        Dim searchType As Integer

        ' Holds the combo's SelectedIndex as text; the later tests against 0 to 3 convert it back
        ' to a number.
        Dim strCondition As String

        Try
            strMsg = ""
            ' Cleared here, so every call starts a fresh fragment and rows 1 and 2 append to it in
            ' order.
            searchSQL = ""

            '自宅TB生年月日検索
            If selectindex = 9 Then

                For i = 1 To 2
                    tempYear = grp_customer.Controls("cmb_year_" & CStr(i)).Text
                    tempMonth = grp_customer.Controls("cmb_month_" & CStr(i)).Text
                    tempDay = grp_customer.Controls("cmb_day_" & CStr(i)).Text
                    ' Reads this row's year, month and day combos; the search type is worked out
                    ' from them and the current inputValue before any SQL is built.
                    searchType = Me.getSearchType(tempYear, tempMonth, tempDay, inputValue)
                    ' Doubling single quotes keeps a typed quote inside the SQL string literal
                    ' below instead of closing it.
                    inputValue = Replace(inputValue, "'", "''")

                    ' A row with no condition chosen (SelectedIndex -1) adds nothing, so either
                    ' row can be left blank.
                    If CType(grp_customer.Controls("cmb_condition" & CStr(i)), System.Windows.Forms.ComboBox).SelectedIndex <> -1 Then

                        searchSQL = searchSQL & " AND EXISTS " & vbCrLf
                        searchSQL = searchSQL & " ( " & vbCrLf
                        searchSQL = searchSQL & "    SELECT TB" & CStr(i) & ".CUSTOMER_CD " & vbCrLf
                        searchSQL = searchSQL & "    FROM TBL_CUSTOMER TB" & CStr(i) & " (NOLOCK)" & vbCrLf
                        ' The correlation uses cus.CUSTOMER_CD, so the fragment only works inside
                        ' an outer query that aliases its customer table as cus; the alias TB1 or
                        ' TB2 keeps the two subqueries apart.
                        searchSQL = searchSQL & "    WHERE cus.CUSTOMER_CD = TB" & CStr(i) & ".CUSTOMER_CD" & vbCrLf

                        strCondition = CType(grp_customer.Controls("cmb_Condition" & CStr(i)), System.Windows.Forms.ComboBox).SelectedIndex

                        ' Condition 0 is "=", 1 is "<>", 2 is "<=" and 3 is ">=" for birthday
                        ' rows.
                        If strCondition = 0 Then

                            Select Case searchType

                                Case 6
                                    searchSQL = searchSQL & " AND TB" & CStr(i) & ".BIRTHDAY = '" & inputValue & "'"
                                Case 4
                                    ' CONVERT style 111 gives yyyy/mm/dd, and SQL Server's
                                    ' SUBSTRING from position 0 with length 8 yields the first
                                    ' seven characters, e.g. "1980/05", so inputValue must be in
                                    ' that form.
                                    searchSQL = searchSQL & " AND SUBSTRING(CONVERT(VARCHAR(100),TB" & CStr(i) & ".BIRTHDAY,111),0,8) = '" & inputValue & "' "
                                Case 5
                                    ' Characters 6 to 10 of the yyyy/mm/dd text give the month and
                                    ' day, e.g. "05/17".
                                    searchSQL = searchSQL & " AND SUBSTRING(CONVERT(VARCHAR(100),TB" & CStr(i) & ".BIRTHDAY,111),6,5) = '" & inputValue & "' "
                                Case 1
                                    searchSQL = searchSQL & " AND YEAR(TB" & CStr(i) & ".BIRTHDAY) = '" & inputValue & "' "
                                Case 2
                                    ' CInt drops leading zeros, so "05" becomes MONTH(...) = '5';
                                    ' a non-numeric value throws and reaches the Catch below.
                                    searchSQL = searchSQL & " AND MONTH(TB" & CStr(i) & ".BIRTHDAY) = '" & CInt(inputValue) & "' "
                                Case 3
                                    searchSQL = searchSQL & " AND DAY(TB" & CStr(i) & ".BIRTHDAY) = '" & CInt(inputValue) & "' "
                            End Select

                        ElseIf strCondition = 1 Then

                            Select Case searchType

                                Case 6
                                    searchSQL = searchSQL & " AND TB" & CStr(i) & ".BIRTHDAY <> '" & inputValue & "'"
                                Case 4
                                    searchSQL = searchSQL & " AND SUBSTRING(CONVERT(VARCHAR(100),TB" & CStr(i) & ".BIRTHDAY,111),0,8) <> '" & inputValue & "' "
                                Case 5
                                    searchSQL = searchSQL & " AND SUBSTRING(CONVERT(VARCHAR(100),TB" & CStr(i) & ".BIRTHDAY,111),6,5) <> '" & inputValue & "' "
                                Case 1
                                    searchSQL = searchSQL & " AND YEAR(TB" & CStr(i) & ".BIRTHDAY) <> '" & inputValue & "' "
                                Case 2
                                    searchSQL = searchSQL & " AND MONTH(TB" & CStr(i) & ".BIRTHDAY) <> '" & CInt(inputValue) & "' "
                                Case 3
                                    searchSQL = searchSQL & " AND DAY(TB" & CStr(i) & ".BIRTHDAY) <> '" & CInt(inputValue) & "' "
                            End Select

                        ElseIf strCondition = 2 Then

                            ' The "<=" and ">=" conditions handle only full date, year/month and
                            ' year. For month, day or month/day the EXISTS gets no birthday test
                            ' and matches any customer row.
                            Select Case searchType

                                Case 6
                                    searchSQL = searchSQL & " AND TB" & CStr(i) & ".BIRTHDAY <= '" & inputValue & "'"
                                Case 4
                                    searchSQL = searchSQL & " AND SUBSTRING(CONVERT(VARCHAR(100),TB" & CStr(i) & ".BIRTHDAY,111),0,8) <= '" & inputValue & "' "
                                Case 1
                                    searchSQL = searchSQL & " AND YEAR(TB" & CStr(i) & ".BIRTHDAY) <= '" & inputValue & "' "
                            End Select

                        ElseIf strCondition = 3 Then

                            Select Case searchType

                                Case 6
                                    searchSQL = searchSQL & " AND TB" & CStr(i) & ".BIRTHDAY >= '" & inputValue & "'"
                                Case 4
                                    searchSQL = searchSQL & " AND SUBSTRING(CONVERT(VARCHAR(100),TB" & CStr(i) & ".BIRTHDAY,111),0,8) >= '" & inputValue & "' "
                                Case 1
                                    searchSQL = searchSQL & " AND YEAR(TB" & CStr(i) & ".BIRTHDAY) >= '" & inputValue & "' "
                            End Select

                        End If

                        ' Closes the subquery; the blank line only spaces out the generated SQL
                        ' text.
                        searchSQL = searchSQL & "    GROUP BY TB" & CStr(i) & ".CUSTOMER_CD" & vbCrLf
                        searchSQL = searchSQL & " ) " & vbCrLf
                        searchSQL = searchSQL & "    " & vbCrLf

                        ' After the SQL is built, inputValue is replaced with display text from
                        ' the combos. For example, type 4 with 1980 and 5 gives "1980年5月", which
                        ' is what the caller receives for the last row handled.
                        Select Case searchType

                            Case 6
                                inputValue = tempYear & "年" & tempMonth & "月" & tempDay & "日"
                            Case 4
                                inputValue = tempYear & "年" & tempMonth & "月"
                            Case 5
                                inputValue = tempMonth & "月" & tempDay & "日"
                            Case 1
                                inputValue = tempYear & "年"
                            Case 2
                                inputValue = tempMonth & "月"
                            Case 3
                                inputValue = tempDay & "日"

                        End Select

                    End If

                Next i

            ElseIf selectindex = 15 Then
                '売上合計

                For i = 1 To 2

                    ' Sales-total rows are skipped the same way when no condition is selected.
                    If CType(grp_customer.Controls("cmb_condition" & CStr(i)), System.Windows.Forms.ComboBox).SelectedIndex <> -1 Then

                        strCondition = CType(grp_customer.Controls("cmb_Condition" & CStr(i)), System.Windows.Forms.ComboBox).SelectedIndex

                        searchSQL = searchSQL & " AND EXISTS " & vbCrLf
                        searchSQL = searchSQL & " ( " & vbCrLf
                        searchSQL = searchSQL & "    SELECT TB" & CStr(i) & ".CUSTOMER_CD " & vbCrLf
                        ' The (NOLOCK) hint lets the lookup read TBL_BUSINESS without waiting on
                        ' locks.
                        searchSQL = searchSQL & "    FROM TBL_BUSINESS TB" & CStr(i) & " (NOLOCK)" & vbCrLf
                        ' Orders are joined through BUSINESS_CD and grouped per customer, so the
                        ' HAVING below tests the sum of LAST_ORDER_MONEY over all of a customer's
                        ' orders.
                        searchSQL = searchSQL & "    INNER JOIN TBL_ORDER AS B ON TB" & CStr(i) & ".BUSINESS_CD = B.BUSINESS_CD " & vbCrLf
                        searchSQL = searchSQL & "    WHERE cus.CUSTOMER_CD = TB" & CStr(i) & ".CUSTOMER_CD" & vbCrLf
                        searchSQL = searchSQL & "    GROUP BY TB" & CStr(i) & ".CUSTOMER_CD" & vbCrLf

                        ' The amount comes from this row's text box and replaces whatever
                        ' inputValue held, so the caller ends up with the amount of the last
                        ' selected row.
                        inputValue = grp_customer.Controls("txt_order_money_" & CStr(i)).Text
                        inputValue = Replace(inputValue, "'", "''")

                        ' Here the mapping differs from the birthday branch: 0 is ">=", 1 is "<=",
                        ' 2 is "=" and 3 is "<>". Rows 1 ">=" 100000 and 2 "<=" 500000 keep
                        ' customers whose total lies between them.
                        If strCondition = 0 Then
                            searchSQL = searchSQL & " HAVING SUM(B.LAST_ORDER_MONEY) >= '" & inputValue & "' " & vbCrLf

                        ElseIf strCondition = 1 Then
                            searchSQL = searchSQL & " HAVING SUM(B.LAST_ORDER_MONEY) <= '" & inputValue & "' " & vbCrLf

                        ElseIf strCondition = 2 Then
                            searchSQL = searchSQL & " HAVING SUM(B.LAST_ORDER_MONEY) = '" & inputValue & "' " & vbCrLf

                        ElseIf strCondition = 3 Then
                            searchSQL = searchSQL & " HAVING SUM(B.LAST_ORDER_MONEY) <> '" & inputValue & "' " & vbCrLf

                        End If

                        ' The closing parenthesis follows the HAVING clause, so each EXISTS wraps
                        ' exactly one grouped, filtered subquery.
                        searchSQL = searchSQL & " ) " & vbCrLf

                    End If

                Next i

            End If

            ' Every normal return gives strMsg, which is set to an empty string and not changed in
            ' this method.
            setCommonCondRange = strMsg

        Catch ex As Exception
            ' Any exception, such as CInt on a non-numeric month, is logged with its stack trace
            ' and shown with code 90001, and then End stops the application, so callers never see
            ' a failure return.
            Dim objCommonLog As New clsLog()
            objCommonLog.outErrLog(ex.Message & vbCrLf & ex.StackTrace)
            Call ErrMsgDialog_2(getErrMsg("90001", ex))
            End
        End Try

    End Function

    ''' <summary>
    ''' Builds the same birthday EXISTS clauses as the index 9 branch of setCommonCondRange, but
    ''' against TBL_CUSTOMER_FAMILY, using grp_family controls with suffixes 11 and 12. Only index 3
    ''' adds anything.
    ''' </summary>
    Private Function setFamilyCondRange(ByVal selectindex As Integer, ByRef inputValue As String, ByRef searchSQL As String) As String

        Dim strMsg As String
        Dim i As Integer
        Dim strCondition As String

        Dim tempYear As String
        Dim tempMonth As String
        Dim tempDay As String
        Dim searchType As Integer

        Try
            ' Unlike setCommonCondRange, searchSQL is not cleared, so these clauses are appended
            ' after whatever text the caller passes in.
            strMsg = ""

            If selectindex = 3 Then

                For i = 1 To 2

                    ' Row i reads the controls numbered i + 10, while the SQL aliases stay TB1 and
                    ' TB2.
                    tempYear = grp_family.Controls("cmb_year_" & CStr(i + 10)).Text
                    tempMonth = grp_family.Controls("cmb_month_" & CStr(i + 10)).Text
                    tempDay = grp_family.Controls("cmb_day_" & CStr(i + 10)).Text
                    searchType = Me.getSearchType(tempYear, tempMonth, tempDay, inputValue)
                    inputValue = Replace(inputValue, "'", "''")

                    If CType(grp_family.Controls("cmb_condition" & CStr(i + 10)), System.Windows.Forms.ComboBox).SelectedIndex <> -1 Then

                        searchSQL = searchSQL & " AND EXISTS " & vbCrLf
                        searchSQL = searchSQL & " ( " & vbCrLf
                        searchSQL = searchSQL & "    SELECT TB" & CStr(i) & ".CUSTOMER_CD " & vbCrLf
                        ' Family rows are correlated to the outer cus alias by CUSTOMER_CD, so a
                        ' customer matches when any one family member's birthday satisfies the
                        ' row.
                        searchSQL = searchSQL & "    FROM TBL_CUSTOMER_FAMILY TB" & CStr(i) & " (NOLOCK)" & vbCrLf
                        searchSQL = searchSQL & "    WHERE cus.CUSTOMER_CD = TB" & CStr(i) & ".CUSTOMER_CD" & vbCrLf

                        ' The condition index mapping is the same as for customer birthdays: 0
                        ' "=", 1 "<>", 2 "<=", 3 ">=".
                        strCondition = CType(grp_family.Controls("cmb_Condition" & CStr(i + 10)), System.Windows.Forms.ComboBox).SelectedIndex

                        If strCondition = 0 Then

                            Select Case searchType

                                Case 6
                                    searchSQL = searchSQL & " AND TB" & CStr(i) & ".BIRTHDAY = '" & inputValue & "'"
                                Case 4
                                    searchSQL = searchSQL & " AND SUBSTRING(CONVERT(VARCHAR(100),TB" & CStr(i) & ".BIRTHDAY,111),0,8) = '" & inputValue & "' "
                                Case 5
                                    searchSQL = searchSQL & " AND SUBSTRING(CONVERT(VARCHAR(100),TB" & CStr(i) & ".BIRTHDAY,111),6,5) = '" & inputValue & "' "
                                Case 1
                                    searchSQL = searchSQL & " AND YEAR(TB" & CStr(i) & ".BIRTHDAY) = '" & inputValue & "' "
                                Case 2
                                    searchSQL = searchSQL & " AND MONTH(TB" & CStr(i) & ".BIRTHDAY) = '" & CInt(inputValue) & "' "
                                Case 3
                                    searchSQL = searchSQL & " AND DAY(TB" & CStr(i) & ".BIRTHDAY) = '" & CInt(inputValue) & "' "
                            End Select

                        ElseIf strCondition = 1 Then

                            Select Case searchType

                                Case 6
                                    searchSQL = searchSQL & " AND TB" & CStr(i) & ".BIRTHDAY <> '" & inputValue & "'"
                                Case 4
                                    searchSQL = searchSQL & " AND SUBSTRING(CONVERT(VARCHAR(100),TB" & CStr(i) & ".BIRTHDAY,111),0,8) <> '" & inputValue & "' "
                                Case 5
                                    searchSQL = searchSQL & " AND SUBSTRING(CONVERT(VARCHAR(100),TB" & CStr(i) & ".BIRTHDAY,111),6,5) <> '" & inputValue & "' "
                                Case 1
                                    searchSQL = searchSQL & " AND YEAR(TB" & CStr(i) & ".BIRTHDAY) <> '" & inputValue & "' "
                                Case 2
                                    searchSQL = searchSQL & " AND MONTH(TB" & CStr(i) & ".BIRTHDAY) <> '" & CInt(inputValue) & "' "
                                Case 3
                                    searchSQL = searchSQL & " AND DAY(TB" & CStr(i) & ".BIRTHDAY) <> '" & CInt(inputValue) & "' "
                            End Select

                        ElseIf strCondition = 2 Then

                            ' As in the customer branch, month, day and month/day types add no
                            ' test for "<=" or ">=".
                            Select Case searchType

                                Case 6
                                    searchSQL = searchSQL & " AND TB" & CStr(i) & ".BIRTHDAY <= '" & inputValue & "'"
                                Case 4
                                    searchSQL = searchSQL & " AND SUBSTRING(CONVERT(VARCHAR(100),TB" & CStr(i) & ".BIRTHDAY,111),0,8) <= '" & inputValue & "' "
                                Case 1
                                    searchSQL = searchSQL & " AND YEAR(TB" & CStr(i) & ".BIRTHDAY) <= '" & inputValue & "' "
                            End Select

                        ElseIf strCondition = 3 Then

                            Select Case searchType

                                Case 6
                                    searchSQL = searchSQL & " AND TB" & CStr(i) & ".BIRTHDAY >= '" & inputValue & "'"
                                Case 4
                                    searchSQL = searchSQL & " AND SUBSTRING(CONVERT(VARCHAR(100),TB" & CStr(i) & ".BIRTHDAY,111),0,8) >= '" & inputValue & "' "
                                Case 1
                                    searchSQL = searchSQL & " AND YEAR(TB" & CStr(i) & ".BIRTHDAY) >= '" & inputValue & "' "
                            End Select

                        End If

                        searchSQL = searchSQL & "    GROUP BY TB" & CStr(i) & ".CUSTOMER_CD" & vbCrLf
                        searchSQL = searchSQL & " ) " & vbCrLf
                        searchSQL = searchSQL & "    " & vbCrLf

                        ' inputValue is rewritten to display text, for example "5月17日" for type 5,
                        ' for the caller to show.
                        Select Case searchType

                            Case 6
                                inputValue = tempYear & "年" & tempMonth & "月" & tempDay & "日"
                            Case 4
                                inputValue = tempYear & "年" & tempMonth & "月"
                            Case 5
                                inputValue = tempMonth & "月" & tempDay & "日"
                            Case 1
                                inputValue = tempYear & "年"
                            Case 2
                                inputValue = tempMonth & "月"
                            Case 3
                                inputValue = tempDay & "日"

                        End Select

                    End If

                Next i

            End If

            ' Returns the empty strMsg; failures end the application in the Catch instead.
            setFamilyCondRange = strMsg

        Catch ex As Exception
            ' Errors are logged and shown with code 90001 before End terminates the program.
            Dim objCommonLog As New clsLog()
            objCommonLog.outErrLog(ex.Message & vbCrLf & ex.StackTrace)
            Call ErrMsgDialog_2(getErrMsg("90001", ex))
            End
        End Try

    End Function

End Class
