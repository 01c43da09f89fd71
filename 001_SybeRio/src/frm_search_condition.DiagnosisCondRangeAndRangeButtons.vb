' Builds search-condition SQL for diagnosis dates, and runs the range-picker dialog for customer,
' family, visit-history and building groups on the search form. Each group stores its criteria in
' hidden combo boxes whose names end in a group offset: customer 1–2, family 11–12, history 21–22,
' building 31–32 and diagnosis 61–62. Each button handler seeds a new frm_search_condition_range
' from those combos (or -1 when the group's summary text box is empty) and shows it. On OK, it
' copies the dialog's selections back and writes a readable summary. setDiagnosisCondRange later
' reads the same kind of hidden combos to append EXISTS clauses to the caller's SQL.
Partial Public Class frm_search_condition
    Inherits System.Windows.Forms.Form

#Region "メソッド"

#Region "診断"

    ''' <summary>
    ''' Appends up to two correlated EXISTS filters on TBL_DIAGNOSIS to searchSQL, one for each of
    ''' the diagnosis rows 61 and 62. On return, inputValue holds a display label for the last row
    ''' that had an operator selected. The function result itself is always empty, so callers must
    ''' use the two ByRef arguments.
    ''' </summary>
    Private Function setDiagnosisCondRange(ByVal selectindex As Integer, ByRef inputValue As String, ByRef searchSQL As String) As String

        Try
            ' Set first so that every exit returns an empty string; the real output travels
            ' through searchSQL and inputValue.
            setDiagnosisCondRange = ""

            ' Only selection index 0 produces SQL; any other index leaves both ByRef arguments
            ' untouched.
            If selectindex = 0 Then
                Dim cnt As Integer
                Dim year As String
                Dim month As String
                Dim day As String
                Dim condition As String
                Dim searchType As Integer
                Dim sqlValue As String

                ' Rows 1 and 2 map to controls numbered 61 and 62. The loop counter also names the
                ' subquery alias (TB1, TB2), so the two EXISTS blocks never share an alias.
                For cnt = 1 To 2 Step 1
                    'コントロールの値を取得
                    year = grp_diagnosis.Controls("cmb_year_" & cnt + 60).Text
                    month = grp_diagnosis.Controls("cmb_month_" & cnt + 60).Text
                    day = grp_diagnosis.Controls("cmb_day_" & cnt + 60).Text

                    ' The returned code chooses which part of DIAGNOSIS_DATE is compared. The
                    ' labels built at the end of the loop show the mapping: 6 year-month-day, 4
                    ' year-month, 5 month-day, 1 year, 2 month, 3 day. The value compared is
                    ' inputValue as it stands after this call.
                    searchType = getSearchType(year, month, day, inputValue)
                    ' Single quotes are doubled so the value can sit inside a SQL string literal,
                    ' e.g. O'Neil becomes O''Neil. The month and day branches use CInt(inputValue)
                    ' instead.
                    sqlValue = Replace(inputValue, "'", "''")

                    ' A row with no operator chosen (SelectedIndex -1) adds nothing to the SQL and
                    ' leaves inputValue unchanged.
                    If CType(grp_diagnosis.Controls("cmb_condition" & cnt + 60), ComboBox).SelectedIndex <> -1 Then
                        searchSQL &= " AND EXISTS " & vbNewLine
                        searchSQL &= " ( " & vbNewLine
                        searchSQL &= "    SELECT TB" & cnt & ".CUSTOMER_CD " & vbNewLine
                        searchSQL &= "    FROM TBL_DIAGNOSIS TB" & cnt & " (NOLOCK)" & vbNewLine
                        ' Correlates to the outer query, which must alias the customer table as
                        ' cus for this fragment to be valid.
                        searchSQL &= "    WHERE cus.CUSTOMER_CD = TB" & cnt & ".CUSTOMER_CD" & vbNewLine

                        ' Operator order in the combo: 0 equal, 1 not equal, 2 before, 3 after.
                        ' Before and after are written as inclusive <= and >=.
                        condition = CType(grp_diagnosis.Controls("cmb_Condition" & cnt + 60), ComboBox).SelectedIndex

                        If condition = 0 Then
                            '等しい
                            Select Case searchType
                                Case 6
                                    searchSQL &= " AND TB" & cnt & ".DIAGNOSIS_DATE = '" & sqlValue & "'"
                                Case 4
                                    ' Style 111 renders a date as yyyy/mm/dd. SUBSTRING from
                                    ' position 0 with length 8 yields the first seven characters,
                                    ' so 2020-03-15 compares as '2020/03'.
                                    searchSQL &= " AND SUBSTRING(CONVERT(VARCHAR(100),TB" & cnt & ".DIAGNOSIS_DATE,111),0,8) = '" & sqlValue & "' "
                                Case 5
                                    ' Positions 6 to 10 of the style-111 text give month/day, so
                                    ' 2020-03-15 compares as '03/15'.
                                    searchSQL &= " AND SUBSTRING(CONVERT(VARCHAR(100),TB" & cnt & ".DIAGNOSIS_DATE,111),6,5) = '" & sqlValue & "' "
                                Case 1
                                    searchSQL &= " AND YEAR(TB" & cnt & ".DIAGNOSIS_DATE) = '" & sqlValue & "' "
                                Case 2
                                    ' CInt strips leading zeros, so "03" compares as 3 against
                                    ' MONTH(). Non-numeric text raises an exception, which the
                                    ' Catch below handles.
                                    searchSQL &= " AND MONTH(TB" & cnt & ".DIAGNOSIS_DATE) = '" & CInt(inputValue) & "' "
                                Case 3
                                    searchSQL &= " AND DAY(TB" & cnt & ".DIAGNOSIS_DATE) = '" & CInt(inputValue) & "' "
                            End Select
                        ElseIf condition = 1 Then
                            '等しくない
                            Select Case searchType
                                Case 6
                                    searchSQL &= " AND TB" & cnt & ".DIAGNOSIS_DATE <> '" & sqlValue & "'"
                                Case 4
                                    searchSQL &= " AND SUBSTRING(CONVERT(VARCHAR(100),TB" & cnt & ".DIAGNOSIS_DATE,111),0,8) <> '" & sqlValue & "' "
                                Case 5
                                    searchSQL &= " AND SUBSTRING(CONVERT(VARCHAR(100),TB" & cnt & ".DIAGNOSIS_DATE,111),6,5) <> '" & sqlValue & "' "
                                Case 1
                                    searchSQL &= " AND YEAR(TB" & cnt & ".DIAGNOSIS_DATE) <> '" & sqlValue & "' "
                                Case 2
                                    searchSQL &= " AND MONTH(TB" & cnt & ".DIAGNOSIS_DATE) <> '" & CInt(inputValue) & "' "
                                Case 3
                                    searchSQL &= " AND DAY(TB" & cnt & ".DIAGNOSIS_DATE) <> '" & CInt(inputValue) & "' "
                            End Select
                        ElseIf condition = 2 Then
                            'より前
                            Select Case searchType
                                Case 6
                                    searchSQL &= " AND TB" & cnt & ".DIAGNOSIS_DATE <= '" & sqlValue & "'"
                                Case 4
                                    searchSQL &= " AND SUBSTRING(CONVERT(VARCHAR(100),TB" & cnt & ".DIAGNOSIS_DATE,111),0,8) <= '" & sqlValue & "' "
                                Case 1
                                    searchSQL &= " AND YEAR(TB" & cnt & ".DIAGNOSIS_DATE) <= '" & sqlValue & "' "
                            End Select
                        ElseIf condition = 3 Then
                            'より後
                            Select Case searchType
                                Case 6
                                    searchSQL &= " AND TB" & cnt & ".DIAGNOSIS_DATE >= '" & sqlValue & "'"
                                Case 4
                                    searchSQL &= " AND SUBSTRING(CONVERT(VARCHAR(100),TB" & cnt & ".DIAGNOSIS_DATE,111),0,8) >= '" & sqlValue & "' "
                                Case 1
                                    searchSQL &= " AND YEAR(TB" & cnt & ".DIAGNOSIS_DATE) >= '" & sqlValue & "' "
                            End Select
                        End If
                        ' GROUP BY plus the closing parenthesis finish the EXISTS block for every
                        ' operator, including when no predicate was added.
                        searchSQL &= "    GROUP BY TB" & cnt & ".CUSTOMER_CD" & vbNewLine
                        searchSQL &= " ) " & vbNewLine
                        searchSQL &= "    " & vbNewLine

                        ' Rewrites inputValue into a readable label from the raw combo text. For
                        ' example, year 2020 and month 03 with type 4 gives "2020年03月". Each
                        ' selected row overwrites the previous label.
                        Select Case searchType
                            Case 6
                                inputValue = year & "年" & month & "月" & day & "日"
                            Case 4
                                inputValue = year & "年" & month & "月"
                            Case 5
                                inputValue = month & "月" & day & "日"
                            Case 1
                                inputValue = year & "年"
                            Case 2
                                inputValue = month & "月"
                            Case 3
                                inputValue = day & "日"
                        End Select
                    End If
                Next
            End If
        Catch ex As Exception
            ' The error is logged, then shown in a dialog. End then terminates the whole
            ' application, so a partially built searchSQL is never used.
            Dim errLog As New clsLog
            errLog.outErrLog(ex.Message & vbNewLine & ex.StackTrace)
            ErrMsgDialog_2(getErrMsg("90001", ex))
            'エラーが発生したため処理を終了します。
            End
        End Try
    End Function


#End Region '診断

#End Region 'メソッド

#Region "イベント"

#Region "お客様情報"

    ''' <summary>
    ''' Opens the range dialog for the customer group. Combo index 9 means date of birth (date mode)
    ''' and index 15 means cumulative order amount (money mode). Hidden controls numbered 1 and 2
    ''' hold the chosen range.
    ''' </summary>
    Private Sub btn_common_1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_common_1.Click

        ' A new dialog is created on every click, so it starts blank unless the fields set below
        ' seed it.
        Dim dlg_search_range As New frm_search_condition_range
        ' For any index other than 9 or 15, the dialog is shown without any mode, item name or
        ' initial values being set.
        Select Case cmb_Common1.SelectedIndex
            Case 9
                dlg_search_range.mDataKbn = 0
                dlg_search_range.mItemName = "生年月日"
                grp_customer.Controls("btn_common_1").Text = "日付指定"
                ' An empty summary box means no range has been chosen yet. -1 asks the dialog to
                ' start with nothing selected.
                If txt_Common_birthday_1.Text = "" Then
                    For i As Integer = 0 To 1 Step 1
                        dlg_search_range.mInitYearIndex(i) = -1
                        dlg_search_range.mInitMonthIndex(i) = -1
                        dlg_search_range.mInitDayIndex(i) = -1
                        dlg_search_range.mInitDateConditionIndex(i) = -1
                    Next
                Else
                    For i As Integer = 0 To 1 Step 1
                        ' The dialog's init arrays are 0-based while the form's controls are
                        ' numbered 1 and 2, hence i + 1.
                        dlg_search_range.mInitYearIndex(i) = CType(CType(grp_customer.Controls("cmb_year_" & i + 1), ComboBox).SelectedIndex, Integer)
                        dlg_search_range.mInitMonthIndex(i) = CType(CType(grp_customer.Controls("cmb_month_" & i + 1), ComboBox).SelectedIndex, Integer)
                        dlg_search_range.mInitDayIndex(i) = CType(CType(grp_customer.Controls("cmb_day_" & i + 1), ComboBox).SelectedIndex, Integer)
                        dlg_search_range.mInitDateConditionIndex(i) = CType(CType(grp_customer.Controls("cmb_condition" & i + 1), ComboBox).SelectedIndex, Integer)
                    Next
                End If
            Case 15
                dlg_search_range.mDataKbn = 1
                dlg_search_range.mItemName = "受注金額累計"
                grp_customer.Controls("btn_common_1").Text = "金額指定"

                ' Money mode reuses the same cmb_condition1/2 combos as date mode for its
                ' operators.
                If txt_Common_order_money_1.Text = "" Then
                    For i As Integer = 0 To 1 Step 1
                        dlg_search_range.mInitOrderMoney(i) = ""
                        dlg_search_range.mInitMoneyConditionIndex(i) = -1
                    Next
                Else
                    For i As Integer = 0 To 1 Step 1
                        dlg_search_range.mInitOrderMoney(i) = grp_customer.Controls("txt_order_money_" & i + 1).Text
                        dlg_search_range.mInitMoneyConditionIndex(i) = CType(CType(grp_customer.Controls("cmb_condition" & i + 1), ComboBox).SelectedIndex, Integer)
                    Next
                End If
        End Select

        ' Only OK writes results back; cancelling leaves the hidden combos and summary text as
        ' they were.
        If dlg_search_range.ShowDialog = Windows.Forms.DialogResult.OK Then
            Dim dataKbn As Integer
            ' The index is read again rather than reused from before the dialog. The same two
            ' cases decide which panel of the dialog is copied.
            dataKbn = cmb_Common1.SelectedIndex

            Select Case dataKbn
                Case 9
                    ' The other handlers pass 10, 20 and 30 as the last argument, the same offsets
                    ' their control numbers use.
                    SetHiddenCombo(grp_customer, 0, "cmb_Condition", 0)
                    ' The summary text box shows the chosen range. Its emptiness also tells the
                    ' next click whether to seed the dialog.
                    txt_Common_birthday_1.Text = DispDateRange(dlg_search_range.mCondition, dlg_search_range.mItem1, dlg_search_range.mItem2, dlg_search_range.mItem3)
                    For r As Integer = 1 To 2 Step 1
                        ' The dialog's pnl_Date controls are numbered 1 and 2, matching this
                        ' group's numbering directly. The later groups add their offset instead.
                        CType(grp_customer.Controls("cmb_year_" & r), ComboBox).SelectedIndex = CType(CType(dlg_search_range.pnl_Date.Controls("cmb_year_" & r), ComboBox).SelectedIndex, Integer)
                        CType(grp_customer.Controls("cmb_month_" & r), ComboBox).SelectedIndex = CType(CType(dlg_search_range.pnl_Date.Controls("cmb_month_" & r), ComboBox).SelectedIndex, Integer)
                        CType(grp_customer.Controls("cmb_day_" & r), ComboBox).SelectedIndex = CType(CType(dlg_search_range.pnl_Date.Controls("cmb_day_" & r), ComboBox).SelectedIndex, Integer)
                        CType(grp_customer.Controls("cmb_condition" & r), ComboBox).SelectedIndex = CType(CType(dlg_search_range.pnl_Date.Controls("cmb_Date_Condition" & r), ComboBox).SelectedIndex, Integer)
                    Next
                Case 15
                    SetHiddenCombo(grp_customer, 1, "cmb_Condition", 0)
                    ' The money summary is built from the condition and only the first item.
                    txt_Common_order_money_1.Text = DispMoneyRange(dlg_search_range.mCondition, dlg_search_range.mItem1)
                    For s As Integer = 1 To 2 Step 1
                        ' Amount text is copied as typed; no numeric check happens here.
                        grp_customer.Controls("txt_order_money_" & s).Text = dlg_search_range.pnl_Money.Controls("txt_order_money_" & s).Text
                        CType(grp_customer.Controls("cmb_condition" & s), ComboBox).SelectedIndex = CType(CType(dlg_search_range.pnl_Money.Controls("cmb_Money_Condition" & s), ComboBox).SelectedIndex, Integer)
                    Next
            End Select
        End If


    End Sub
#End Region

#Region "年齢"

    ''' <summary>
    ''' Opens the range dialog for a family member's date of birth. Only cmb_Family1 index 3 seeds
    ''' it; the hidden controls are numbered 11 and 12.
    ''' </summary>
    Private Sub btn_Family_1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_Family_1.Click

        Dim dlg_search_range As New frm_search_condition_range()
        Dim cntForInit As Integer
        Dim cntForShow As Integer
        Dim searchDataIndex As Integer


        ' For any other index, the dialog opens with no mode or initial values set.
        Select Case cmb_Family1.SelectedIndex
            Case 3
                dlg_search_range.mDataKbn = 0
                dlg_search_range.mItemName = "生年月日"
                grp_family.Controls("btn_Family_1").Text = "日付指定"

                '選択前の状態

                If txt_Family_birthday_1.Text = "" Then

                    For cntForInit = 0 To 1 Step 1

                        dlg_search_range.mInitYearIndex(cntForInit) = -1
                        dlg_search_range.mInitMonthIndex(cntForInit) = -1
                        dlg_search_range.mInitDayIndex(cntForInit) = -1
                        dlg_search_range.mInitDateConditionIndex(cntForInit) = -1

                    Next
                Else
                    For cntForInit = 0 To 1 Step 1

                        ' cntForInit + 11 over 0..1 and cntForShow + 10 over 1..2 both address
                        ' controls 11 and 12.
                        dlg_search_range.mInitYearIndex(cntForInit) = CType(CType(grp_family.Controls("cmb_year_" & cntForInit + 11), ComboBox).SelectedIndex, Integer)
                        dlg_search_range.mInitMonthIndex(cntForInit) = CType(CType(grp_family.Controls("cmb_month_" & cntForInit + 11), ComboBox).SelectedIndex, Integer)
                        dlg_search_range.mInitDayIndex(cntForInit) = CType(CType(grp_family.Controls("cmb_day_" & cntForInit + 11), ComboBox).SelectedIndex, Integer)
                        dlg_search_range.mInitDateConditionIndex(cntForInit) = CType(CType(grp_family.Controls("cmb_condition" & cntForInit + 11), ComboBox).SelectedIndex, Integer)

                    Next


                End If
        End Select

        If dlg_search_range.ShowDialog = Windows.Forms.DialogResult.OK Then

            ' Only index 3 copies results back. Another selection made while the dialog was open
            ' discards the result.
            searchDataIndex = cmb_Family1.SelectedIndex

            Select Case searchDataIndex
                Case 3

                    SetHiddenCombo(grp_family, 0, "cmb_Condition", 10)

                    txt_Family_birthday_1.Text = DispDateRange(dlg_search_range.mCondition, dlg_search_range.mItem1, dlg_search_range.mItem2, dlg_search_range.mItem3)

                    For cntForShow = 1 To 2 Step 1

                        CType(grp_family.Controls("cmb_year_" & cntForShow + 10), ComboBox).SelectedIndex _
                               = CType(CType(dlg_search_range.pnl_Date.Controls("cmb_year_" & cntForShow), ComboBox).SelectedIndex, Integer)
                        CType(grp_family.Controls("cmb_month_" & cntForShow + 10), ComboBox).SelectedIndex _
                               = CType(CType(dlg_search_range.pnl_Date.Controls("cmb_month_" & cntForShow), ComboBox).SelectedIndex, Integer)
                        CType(grp_family.Controls("cmb_day_" & cntForShow + 10), ComboBox).SelectedIndex _
                               = CType(CType(dlg_search_range.pnl_Date.Controls("cmb_day_" & cntForShow), ComboBox).SelectedIndex, Integer)
                        CType(grp_family.Controls("cmb_condition" & cntForShow + 10), ComboBox).SelectedIndex _
                               = CType(CType(dlg_search_range.pnl_Date.Controls("cmb_Date_Condition" & cntForShow), ComboBox).SelectedIndex, Integer)

                    Next

            End Select

        End If

    End Sub


#End Region '年齢

#Region "来店履歴"

    ''' <summary>
    ''' Opens the date-range dialog for business day in the visit-history group. No selector combo
    ''' is involved, so it always runs in date mode with controls 21 and 22.
    ''' </summary>
    Private Sub btn_History_1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_History_1.Click

        Dim dlg_search_range As New frm_search_condition_range()
        Dim cntForInit As Integer
        Dim cntForShow As Integer


        dlg_search_range.mDataKbn = 0
        dlg_search_range.mItemName = "営業日"
        ' The button caption is set before the dialog opens, so it changes even if the user
        ' cancels.
        grp_history.Controls("btn_History_1").Text = "日付指定"

        '選択前の状態

        If txt_history_birthday_1.Text = "" Then

            For cntForInit = 0 To 1 Step 1

                dlg_search_range.mInitYearIndex(cntForInit) = -1
                dlg_search_range.mInitMonthIndex(cntForInit) = -1
                dlg_search_range.mInitDayIndex(cntForInit) = -1
                dlg_search_range.mInitDateConditionIndex(cntForInit) = -1

            Next
        Else
            For cntForInit = 0 To 1 Step 1

                ' Offset 21 over indices 0..1 reaches controls 21 and 22, the same ones written
                ' back with cntForShow + 20.
                dlg_search_range.mInitYearIndex(cntForInit) = CType(CType(grp_history.Controls("cmb_year_" & cntForInit + 21), ComboBox).SelectedIndex, Integer)
                dlg_search_range.mInitMonthIndex(cntForInit) = CType(CType(grp_history.Controls("cmb_month_" & cntForInit + 21), ComboBox).SelectedIndex, Integer)
                dlg_search_range.mInitDayIndex(cntForInit) = CType(CType(grp_history.Controls("cmb_day_" & cntForInit + 21), ComboBox).SelectedIndex, Integer)
                dlg_search_range.mInitDateConditionIndex(cntForInit) = CType(CType(grp_history.Controls("cmb_condition" & cntForInit + 21), ComboBox).SelectedIndex, Integer)

            Next


        End If


        If dlg_search_range.ShowDialog = Windows.Forms.DialogResult.OK Then


            ' The offset 20 matches this group's control numbers.
            SetHiddenCombo(grp_history, 0, "cmb_Condition", 20)

            txt_history_birthday_1.Text = DispDateRange(dlg_search_range.mCondition, dlg_search_range.mItem1, dlg_search_range.mItem2, dlg_search_range.mItem3)

            For cntForShow = 1 To 2 Step 1

                CType(grp_history.Controls("cmb_year_" & cntForShow + 20), ComboBox).SelectedIndex _
                       = CType(CType(dlg_search_range.pnl_Date.Controls("cmb_year_" & cntForShow), ComboBox).SelectedIndex, Integer)
                CType(grp_history.Controls("cmb_month_" & cntForShow + 20), ComboBox).SelectedIndex _
                       = CType(CType(dlg_search_range.pnl_Date.Controls("cmb_month_" & cntForShow), ComboBox).SelectedIndex, Integer)
                CType(grp_history.Controls("cmb_day_" & cntForShow + 20), ComboBox).SelectedIndex _
                       = CType(CType(dlg_search_range.pnl_Date.Controls("cmb_day_" & cntForShow), ComboBox).SelectedIndex, Integer)
                CType(grp_history.Controls("cmb_condition" & cntForShow + 20), ComboBox).SelectedIndex _
                       = CType(CType(dlg_search_range.pnl_Date.Controls("cmb_Date_Condition" & cntForShow), ComboBox).SelectedIndex, Integer)

            Next

        End If


    End Sub

#End Region

#Region "築年度"

    ''' <summary>
    ''' Opens the dialog in year-only mode (mDataKbn 2) for the building's year built. Controls 31
    ''' and 32 hold a year index and an operator, with no month or day.
    ''' </summary>
    Private Sub btn_house_1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_house_1.Click

        Dim dlg_search_range As New frm_search_condition_range()
        Dim cntForInit As Integer
        Dim cntForShow As Integer

        dlg_search_range.mDataKbn = 2
        dlg_search_range.mItemName = "築年度"
        grp_house.Controls("btn_House_1").Text = "日付指定"

        '選択前の状態

        If txt_House_birthday_1.Text = "" Then

            ' Only year and operator are seeded because this mode has no month or day fields.
            For cntForInit = 0 To 1 Step 1

                dlg_search_range.mInitYearIndex(cntForInit) = -1
                dlg_search_range.mInitDateConditionIndex(cntForInit) = -1

            Next
        Else

            For cntForInit = 0 To 1 Step 1

                dlg_search_range.mInitYearIndex(cntForInit) = CType(CType(grp_house.Controls("cmb_year_" & cntForInit + 31), ComboBox).SelectedIndex, Integer)
                dlg_search_range.mInitDateConditionIndex(cntForInit) = CType(CType(grp_house.Controls("cmb_condition" & cntForInit + 31), ComboBox).SelectedIndex, Integer)

            Next
        End If

        If dlg_search_range.ShowDialog = Windows.Forms.DialogResult.OK Then

            SetHiddenCombo(grp_house, 0, "cmb_Condition", 30)

            ' The summary is built from the condition and the first item only, through the
            ' year-only formatter.
            txt_House_birthday_1.Text = DispNendoRange(dlg_search_range.mCondition, dlg_search_range.mItem1)

            For cntForShow = 1 To 2 Step 1

                ' Values come from the dialog's pnl_Nendo panel, whose year combos are named
                ' cmb_nendo_ rather than cmb_year_.
                CType(grp_house.Controls("cmb_year_" & cntForShow + 30), ComboBox).SelectedIndex _
                       = CType(CType(dlg_search_range.pnl_Nendo.Controls("cmb_nendo_" & cntForShow), ComboBox).SelectedIndex, Integer)

                CType(grp_house.Controls("cmb_condition" & cntForShow + 30), ComboBox).SelectedIndex _
                       = CType(CType(dlg_search_range.pnl_Nendo.Controls("cmb_Nendo_Condition" & cntForShow), ComboBox).SelectedIndex, Integer)
            Next
        End If

    End Sub

#End Region '築年度

#End Region 'イベント

End Class
