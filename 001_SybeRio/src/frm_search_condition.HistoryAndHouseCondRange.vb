' Builds correlated EXISTS filters for a customer search from two rows of combo boxes per group on
' the form. For each row that has a comparison chosen, it appends an AND EXISTS subquery on the
' history or house table to the SQL text the caller passes by reference. Each subquery joins back
' through the alias cus, so the caller's query must already alias its customer table that way and
' be at a point where an AND clause can follow. Both methods also write a value back into
' inputValue for the caller. On any exception they log the error, show a message, and end the
' application.
Imports System
Imports System.IO.File
Imports microsoft.VisualBasic
Imports Microsoft.Win32

Partial Public Class frm_search_condition
    Inherits System.Windows.Forms.Form

#Region "Private Method"
#Region "履歴条件"
    ''' <summary>
    ''' Acts only when selectindex is 0, and then walks history rows 1 and 2. The outcome reaches
    ''' the caller through the ByRef searchSQL and inputValue, not through the returned string.
    ''' </summary>
    Private Function setHistoryCondRange(ByVal selectindex As Integer, ByRef inputValue As String, ByRef searchSQL As String) As String
        Try
            Dim returnValue As String = ""

            ''履歴1～2使用
            If selectindex = 0 Then
                ''履歴1～2使用
                For i As Integer = 1 To 2 Step 1
                    ' History rows use controls with suffix 21 and 22 (i + 20), so the year,
                    ' month, day and condition combos for a row must share that number.
                    Dim varYear As String = Me.grp_history.Controls("cmb_year_" & CStr(i + 20)).Text
                    Dim varMonth As String = Me.grp_history.Controls("cmb_month_" & CStr(i + 20)).Text
                    Dim varDay As String = Me.grp_history.Controls("cmb_day_" & CStr(i + 20)).Text
                    ' The returned type decides which part of BUSINESS_DATE is compared. 6 is the
                    ' whole date, 4 is year/month, 5 is month/day, and 1, 2 and 3 are year, month
                    ' and day alone.
                    Dim searchType As Integer = getSearchType(varYear, varMonth, varDay, inputValue)

                    ' A row whose condition combo has no selection (index -1) adds nothing to the
                    ' SQL and leaves inputValue unchanged for that row.
                    If CType(Me.grp_history.Controls("cmb_condition" & CStr(i + 20)), ComboBox).SelectedIndex <> -1 Then
                        'DB取得SQL作成
                        Dim sqlValue As String = Strings.Replace(inputValue, "'", "''")

                        searchSQL = searchSQL & " AND EXISTS " & vbNewLine
                        searchSQL = searchSQL & " ( " & vbNewLine
                        ' The alias TB1 or TB2 comes from the row number, so the two subqueries
                        ' never share an alias.
                        searchSQL = searchSQL & "    SELECT TB" & CStr(i) & ".CUSTOMER_CD " & vbNewLine
                        searchSQL = searchSQL & "    FROM TBL_CUSTOMER_HISTORY TB" & CStr(i) & " (NOLOCK)" & vbNewLine
                        searchSQL = searchSQL & "    WHERE cus.CUSTOMER_CD = TB" & CStr(i) & ".CUSTOMER_CD" & vbNewLine

                        Dim textSCCI As String = CType(Me.grp_history.Controls("cmb_Condition" & CStr(i + 20)), ComboBox).SelectedIndex.ToString
                        ' Condition index 0 means equal, 1 not equal, 2 at most and 3 at least, as
                        ' the case comments mark.
                        Select Case textSCCI
                            Case 0 '等しい
                                Select Case searchType
                                    Case 6
                                        searchSQL = searchSQL & " AND TB" & CStr(i) & ".BUSINESS_DATE = '" & sqlValue & "'"
                                    Case 4
                                        ' Style 111 renders the date as yyyy/mm/dd. SUBSTRING
                                        ' starting at 0 with length 8 yields its first seven
                                        ' characters, yyyy/mm, so the input must be in that form.
                                        searchSQL = searchSQL & " AND SUBSTRING(CONVERT(VARCHAR(100),TB" & CStr(i) & ".BUSINESS_DATE,111),0,8) = '" & sqlValue & "' "
                                    Case 5
                                        ' Characters 6 through 10 of yyyy/mm/dd are mm/dd, which
                                        ' is compared against a month/day input.
                                        searchSQL = searchSQL & " AND SUBSTRING(CONVERT(VARCHAR(100),TB" & CStr(i) & ".BUSINESS_DATE,111),6,5) = '" & sqlValue & "' "
                                    Case 1
                                        searchSQL = searchSQL & " AND YEAR(TB" & CStr(i) & ".BUSINESS_DATE) = '" & sqlValue & "' "
                                    Case 2
                                        ' Month and day go through CInt, so non-numeric input
                                        ' raises an exception and falls into the Catch block.
                                        searchSQL = searchSQL & " AND MONTH(TB" & CStr(i) & ".BUSINESS_DATE) = '" & CInt(inputValue) & "' "
                                    Case 3
                                        searchSQL = searchSQL & " AND DAY(TB" & CStr(i) & ".BUSINESS_DATE) = '" & CInt(inputValue) & "' "
                                End Select
                            Case 1 '等しくない
                                Select Case searchType
                                    Case 6
                                        searchSQL = searchSQL & " AND TB" & CStr(i) & ".BUSINESS_DATE <> '" & sqlValue & "'"
                                    Case 4
                                        searchSQL = searchSQL & " AND SUBSTRING(CONVERT(VARCHAR(100),TB" & CStr(i) & ".BUSINESS_DATE,111),0,8) <> '" & sqlValue & "' "
                                    Case 5
                                        searchSQL = searchSQL & " AND SUBSTRING(CONVERT(VARCHAR(100),TB" & CStr(i) & ".BUSINESS_DATE,111),6,5) <> '" & sqlValue & "' "
                                    Case 1
                                        searchSQL = searchSQL & " AND YEAR(TB" & CStr(i) & ".BUSINESS_DATE) <> '" & sqlValue & "' "
                                    Case 2
                                        searchSQL = searchSQL & " AND MONTH(TB" & CStr(i) & ".BUSINESS_DATE) <> '" & CInt(inputValue) & "' "
                                    Case 3
                                        searchSQL = searchSQL & " AND DAY(TB" & CStr(i) & ".BUSINESS_DATE) <> '" & CInt(inputValue) & "' "
                                End Select
                            ' For at most and at least, only types 6, 4 and 1 add a condition.
                            ' With types 2, 3 or 5, the subquery only requires that some history
                            ' row exists for the customer.
                            Case 2 '以下
                                Select Case searchType
                                    Case 6
                                        searchSQL = searchSQL & " AND TB" & CStr(i) & ".BUSINESS_DATE <= '" & sqlValue & "'"
                                    Case 4
                                        searchSQL = searchSQL & " AND SUBSTRING(CONVERT(VARCHAR(100),TB" & CStr(i) & ".BUSINESS_DATE,111),0,8) <= '" & sqlValue & "' "
                                    Case 1
                                        searchSQL = searchSQL & " AND YEAR(TB" & CStr(i) & ".BUSINESS_DATE) <= '" & sqlValue & "' "
                                End Select
                            Case 3 '以上
                                Select Case searchType
                                    Case 6
                                        searchSQL = searchSQL & " AND TB" & CStr(i) & ".BUSINESS_DATE >= '" & sqlValue & "'"
                                    Case 4
                                        searchSQL = searchSQL & " AND SUBSTRING(CONVERT(VARCHAR(100),TB" & CStr(i) & ".BUSINESS_DATE,111),0,8) >= '" & sqlValue & "' "
                                    Case 1
                                        searchSQL = searchSQL & " AND YEAR(TB" & CStr(i) & ".BUSINESS_DATE) >= '" & sqlValue & "' "
                                End Select
                        End Select

                        ' Grouping by customer code returns at most one row per customer, and
                        ' EXISTS only tests whether any row comes back.
                        searchSQL = searchSQL & "    GROUP BY TB" & CStr(i) & ".CUSTOMER_CD" & vbNewLine
                        searchSQL = searchSQL & " ) " & vbNewLine
                        searchSQL = searchSQL & "    " & vbNewLine

                        ' After the SQL is built, inputValue is replaced with readable text made
                        ' from the combo values plus the 年, 月 and 日 suffixes. For type 4 it
                        ' becomes the year text, 年, the month text, then 月.
                        Select Case searchType
                            Case 6
                                inputValue = varYear & "年" & varMonth & "月" & varDay & "日"
                            Case 4
                                inputValue = varYear & "年" & varMonth & "月"
                            Case 5
                                inputValue = varMonth & "月" & varDay & "日"
                            Case 1
                                inputValue = varYear & "年"
                            Case 2
                                inputValue = varMonth & "月"
                            Case 3
                                inputValue = varDay & "日"
                        End Select
                    End If
                Next
            End If
            Return returnValue
        Catch ex As Exception
            ' The error is logged with its stack trace before the dialog is shown. The End that
            ' follows terminates the whole program, not just this method.
            Call New clsLog().outErrLog(ex.Message & vbNewLine & ex.StackTrace)
            Call ErrMsgDialog_2(getErrMsg("90001", ex))
            End
        End Try
    End Function
#End Region

#Region "住宅条件"
    ''' <summary>
    ''' Acts only when selectindex is 10, and then walks house rows 1 and 2, whose controls carry
    ''' suffix 31 and 32 (i + 30).
    ''' </summary>
    Private Function setHouseCondRange(ByVal selectindex As Integer, ByRef inputValue As String, ByRef searchSQL As String) As String
        Try
            Dim returnValue As String = ""

            If selectindex = 10 Then
                ''住宅1～2使用
                For i As Integer = 1 To 2 Step 1
                    ' The same rule as the history rows applies here: a row without a selected
                    ' condition is skipped entirely.
                    If CType(Me.grp_house.Controls("cmb_condition" & CStr(i + 30)), ComboBox).SelectedIndex <> -1 Then

                        'DB取得SQL作成
                        searchSQL = searchSQL & " AND EXISTS " & vbNewLine
                        searchSQL = searchSQL & " ( " & vbNewLine
                        searchSQL = searchSQL & "    SELECT TB" & CStr(i) & ".CUSTOMER_CD " & vbNewLine
                        ' Each house row gets its own TB1 or TB2 alias over TBL_HOUSE, correlated
                        ' to cus by customer code.
                        searchSQL = searchSQL & "    FROM TBL_HOUSE TB" & CStr(i) & " (NOLOCK)" & vbNewLine
                        searchSQL = searchSQL & "    WHERE cus.CUSTOMER_CD = TB" & CStr(i) & ".CUSTOMER_CD" & vbNewLine

                        Dim textSCCI As String = CType(Me.grp_house.Controls("cmb_Condition" & CStr(i + 30)), ComboBox).SelectedIndex.ToString
                        ' The year combo text is written back into the ByRef inputValue before
                        ' escaping, so the caller receives the raw text of the last row that was
                        ' used.
                        inputValue = Me.grp_house.Controls("cmb_year_" & CStr(i + 30)).Text
                        Dim sqlValue As String = Strings.Replace(inputValue, "'", "''")

                        ' Here the row's condition index only picks the operator. BUILD_YEARS is
                        ' always compared to the quoted year text, with no date-part variants.
                        Select Case textSCCI
                            Case 0 '等しい
                                searchSQL = searchSQL & " AND TB" & CStr(i) & ".BUILD_YEARS = '" & sqlValue & "'"
                            Case 1 '等しくない
                                searchSQL = searchSQL & " AND TB" & CStr(i) & ".BUILD_YEARS <> '" & sqlValue & "'"
                            Case 2 '以下
                                searchSQL = searchSQL & " AND TB" & CStr(i) & ".BUILD_YEARS <= '" & sqlValue & "'"
                            Case 3 '以上
                                searchSQL = searchSQL & " AND TB" & CStr(i) & ".BUILD_YEARS >= '" & sqlValue & "'"
                        End Select

                        ' The closing GROUP BY and parenthesis mirror the history version, so each
                        ' house row contributes one complete EXISTS block.
                        searchSQL = searchSQL & "    GROUP BY TB" & CStr(i) & ".CUSTOMER_CD" & vbNewLine
                        searchSQL = searchSQL & " ) " & vbNewLine
                        searchSQL = searchSQL & "    " & vbNewLine
                    End If
                Next
            End If
            Return returnValue
        Catch ex As Exception
            ' Any failure in this method logs the error, shows the 90001 message and ends the
            ' application, the same as the history method.
            Call New clsLog().outErrLog(ex.Message & vbNewLine & ex.StackTrace)
            Call ErrMsgDialog_2(getErrMsg("90001", ex))
            End
        End Try
    End Function
#End Region

#End Region

End Class
