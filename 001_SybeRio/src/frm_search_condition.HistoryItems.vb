' Builds the first history-filter row of the search-condition form and turns it into display text
' plus an SQL fragment. When a field is chosen, setHistoryitems refills the condition combo, hides
' every input through setHistoryItemVisible, then shows and clears only the matching input. For
' the business-date field it also opens a range dialog and keeps the picked range in hidden combos
' numbered 21 and 22, with readable text in txt_history_birthday_1. checkHistory reports empty
' inputs, and setHistoryCondition then appends the row's subject to txt_SearchCondition and its
' SQL to txt_searchSQL, building them through setHistoryCond. The condition index means something
' different for each field, so setHistoryitems must have filled the condition list for the same
' field before a condition is built. Option Strict Off lets Control results be assigned to
' ComboBox and lets String and Integer be compared numerically.
Option Strict Off


Partial Public Class frm_search_condition
    Inherits System.Windows.Forms.Form

#Region "履歴項目の表示/非表示設定処理"
    '--------------------------------------------------------------------------
    '	機能	: 履歴項目の表示/非表示設定処理
    '	
    '	返り値	: 
    '	機能説明	: 
    '	備考	: 
    '--------------------------------------------------------------------------
    Private Sub setHistoryItemVisible(ByVal itemNumber As Integer, ByVal value As Boolean)

        ' Each control is found by name in grp_history.Controls, and that key lookup ignores case.
        ' A name with no match returns Nothing, so setting the property throws, and the Catch
        ' below handles it.
        Try

            '第2条件行以降は設定処理をスキップする。
            If itemNumber > 1 Then
                ' Rows above 1 are left exactly as they are.
                Exit Sub
            End If

            '第1条件行
            grp_history.Controls("cmb_history_year_" & itemNumber).Visible = value
            grp_history.Controls("lbl_history_year_" & itemNumber).Visible = value
            grp_history.Controls("cmb_history_month_" & itemNumber).Visible = value
            grp_history.Controls("lbl_history_month_" & itemNumber).Visible = value
            grp_history.Controls("cmb_history_day_" & itemNumber).Visible = value
            grp_history.Controls("lbl_history_day_" & itemNumber).Visible = value
            grp_history.Controls("cmb_histoy_kind_" & itemNumber).Visible = value
            grp_history.Controls("txt_history_subject_" & itemNumber).Visible = value
            grp_history.Controls("cmb_history_salesman_" & itemNumber).Visible = value
            ' The capital H still finds the same control that other methods reach as
            ' txt_history_birthday_, because the lookup ignores case.
            grp_history.Controls("txt_History_birthday_" & itemNumber).Visible = value

            If itemNumber = 1 Then
                ' Only row 1 has its date-range button shown or hidden here.
                grp_history.Controls("btn_History_" & itemNumber).Visible = value
            End If

        Catch ex As Exception

            ' On any failure the message and stack trace are logged, code 90001 and the exception
            ' go to getErrMsg for ErrMsgDialog_2, and End then stops the whole application.
            ' Callers therefore never receive the exception or a return value.
            Dim oClsLog As New clsLog
            oClsLog.outErrLog(ex.Message & vbNewLine & ex.StackTrace)
            Call ErrMsgDialog_2(getErrMsg("90001", ex))
            End

        End Try

    End Sub
#End Region

#Region "履歴項目の有効/無効設定処理"
    '--------------------------------------------------------------------------
    '	機能	: 履歴項目の有効/無効設定処理
    '	
    '	返り値	: 
    '	機能説明	: 
    '	備考	: 
    '--------------------------------------------------------------------------
    Private Sub setHistoryItemEnable(ByVal itemNumber As Integer, ByVal value As Boolean)

        ' This list matches setHistoryItemVisible name for name. A control added to only one of
        ' the two lists would be shown without ever being disabled, or disabled without ever being
        ' hidden.
        Try

            '第2条件行以降は設定処理をスキップする。
            If itemNumber > 1 Then
                Exit Sub
            End If

            '第1条件行
            grp_history.Controls("cmb_history_year_" & itemNumber).Enabled = value
            grp_history.Controls("lbl_history_year_" & itemNumber).Enabled = value
            grp_history.Controls("cmb_history_month_" & itemNumber).Enabled = value
            grp_history.Controls("lbl_history_month_" & itemNumber).Enabled = value
            grp_history.Controls("cmb_history_day_" & itemNumber).Enabled = value
            grp_history.Controls("lbl_history_day_" & itemNumber).Enabled = value
            grp_history.Controls("cmb_histoy_kind_" & itemNumber).Enabled = value
            grp_history.Controls("txt_history_subject_" & itemNumber).Enabled = value
            grp_history.Controls("cmb_history_salesman_" & itemNumber).Enabled = value
            grp_history.Controls("txt_History_birthday_" & itemNumber).Enabled = value

            If itemNumber = 1 Then
                grp_history.Controls("btn_History_" & itemNumber).Enabled = value
            End If

        Catch ex As Exception

            ' A missing control name here ends the application the same way as in
            ' setHistoryItemVisible.
            Dim oClsLog As New clsLog
            oClsLog.outErrLog(ex.Message & vbNewLine & ex.StackTrace)
            Call ErrMsgDialog_2(getErrMsg("90001", ex))
            End

        End Try

    End Sub
#End Region

#Region "履歴情報の条件を設定します"
    '--------------------------------------------------------------------------
    '	機能	: 履歴情報の条件を設定します
    '	
    '	返り値	: 
    '	機能説明	: 
    '	備考	: 
    '--------------------------------------------------------------------------
    Private Sub setHistoryCondition()

        Dim inputValue As String
        Dim searchSQL As String
        Dim subject As String

        Try

            ' These start empty because the ByRef calls below may leave them unset for some field
            ' and condition combinations, and the text is still concatenated.
            inputValue = ""
            searchSQL = ""
            subject = ""

            '過去履歴情報１のチェックボックスがチェックされている場合、過去履歴情報１の検索条件の設定処理を行う。
            If chk_history1.Checked = True Then

                ' Index 0 is the business-date field and goes to setHistoryCondRange. Every other
                ' field goes to setHistoryCond, whose String condition parameter receives the
                ' combo's Integer index through implicit conversion.
                Select Case cmb_history1.SelectedIndex
                    Case 0  '履歴情報の項目選択で「営業日」の選択がされている場合
                        Call setHistoryCondRange(cmb_history1.SelectedIndex, inputValue, searchSQL)
                        ' The date subject carries no condition text, because the range text in
                        ' txt_history_birthday_1 already includes the condition chosen in the
                        ' dialog.
                        subject = "履歴情報：【" & cmb_history1.Text & "】" & txt_history_birthday_1.Text & vbNewLine
                    Case Else
                        Call setHistoryCond(1, cmb_history1.SelectedIndex, cmb_history_Condition1.SelectedIndex, inputValue, searchSQL)
                        ' inputValue is the value after setHistoryCond has rewritten it. Example:
                        ' field 件名, text abc, condition を含む gives "履歴情報：【件名】abcを含む" plus a
                        ' newline. If that exact line is already in txt_SearchCondition, neither
                        ' the line nor its SQL is appended again.
                        subject = "履歴情報：【" & cmb_history1.Text & "】" & inputValue & cmb_history_Condition1.Text & vbNewLine
                End Select

                '件名が「検索条件」へ設定されていない場合、
                If InStr(txt_SearchCondition.Text, subject) = 0 Then
                    '件名を「検索条件」に設定する。
                    txt_SearchCondition.Text = txt_SearchCondition.Text & subject
                    'SQL文を「検索条件SQL」に設定する。
                    txt_searchSQL.Text = txt_searchSQL.Text & searchSQL & vbNewLine
                End If

            End If

        Catch ex As Exception

            ' A failure in either builder call ends the application after logging.
            Dim oClsLog As New clsLog
            oClsLog.outErrLog(ex.Message & vbNewLine & ex.StackTrace)
            Call ErrMsgDialog_2(getErrMsg("90001", ex))
            End

        End Try

    End Sub
#End Region

#Region "履歴情報の条件を設定します"
    '--------------------------------------------------------------------------
    '	機能	: 履歴情報の条件を設定します
    '	
    '	返り値	: 
    '	機能説明	: 
    '	備考	: 
    '--------------------------------------------------------------------------
    Private Function setHistoryCond(ByVal itemNumber As Integer, ByVal selectindex As Integer, ByVal conditionindex As String, ByRef inputValue As String, ByRef searchSQL As String) As String

        ' Results come back through the ByRef inputValue and searchSQL. subject stays empty
        ' throughout, so the returned string is empty.
        Dim subject As String
        Dim dateIndex As Integer
        Dim dayValue As String
        Dim monthValue As String
        Dim yearValue As String

        Try

            subject = ""

            ' Reads the raw year, month and day combo texts for the date shapes.
            If selectindex = 0 Then
                yearValue = grp_history.Controls("cmb_history_year_" & itemNumber).Text
                monthValue = grp_history.Controls("cmb_history_month_" & itemNumber).Text
                dayValue = grp_history.Controls("cmb_history_day_" & itemNumber).Text

                ' The SQL below shows which shape each dateIndex means: 1 year, 2 month, 3 day, 4
                ' year-month, 5 month-day and 6 full date. inputValue, as it stands after this
                ' call, is the value that gets compared.
                dateIndex = getSearchType(yearValue, monthValue, dayValue, inputValue)

                ' conditionindex is a String, so each comparison converts it to a number. An index
                ' of -1, or any unlisted value, matches no branch and leaves searchSQL as it was
                ' passed in.
                If conditionindex = 0 Then
                    'に等しい
                    Select Case dateIndex
                        Case 6
                            searchSQL = " AND his.BUSINESS_DATE = '" & inputValue & "'"
                        Case 4
                            ' Style 111 formats the date as yyyy/mm/dd. SQL Server's SUBSTRING
                            ' starting at 0 with length 8 returns only the first seven characters,
                            ' yyyy/mm, because position 0 counts as a slot before the first
                            ' character.
                            searchSQL = " AND SUBSTRING(CONVERT(VARCHAR(100),his.BUSINESS_DATE,111),0,8) = '" & inputValue & "' "
                        Case 5
                            ' Starting at position 6 for 5 characters takes the mm/dd part of
                            ' yyyy/mm/dd.
                            searchSQL = " AND SUBSTRING(CONVERT(VARCHAR(100),his.BUSINESS_DATE,111),6,5) = '" & inputValue & "' "
                        Case 1
                            searchSQL = " AND YEAR(his.BUSINESS_DATE) = '" & inputValue & "' "
                        Case 2
                            ' CInt turns text such as "05" into 5, so the value matches the
                            ' integer from MONTH. Text that is not numeric throws, and the Catch
                            ' ends the application.
                            searchSQL = " AND MONTH(his.BUSINESS_DATE) = '" & CInt(inputValue) & "' "
                        Case 3
                            searchSQL = " AND DAY(his.BUSINESS_DATE) = '" & CInt(inputValue) & "' "
                    End Select

                ElseIf conditionindex = 1 Then
                    'に等しくない
                    Select Case dateIndex
                        Case 6
                            searchSQL = " AND his.BUSINESS_DATE <> '" & inputValue & "'"
                        Case 4
                            searchSQL = " AND SUBSTRING(CONVERT(VARCHAR(100),his.BUSINESS_DATE,111),0,8) <> '" & inputValue & "' "
                        Case 5
                            searchSQL = " AND SUBSTRING(CONVERT(VARCHAR(100),his.BUSINESS_DATE,111),6,5) <> '" & inputValue & "' "
                        Case 1
                            searchSQL = " AND YEAR(his.BUSINESS_DATE) <> '" & inputValue & "' "
                        Case 2
                            searchSQL = " AND MONTH(his.BUSINESS_DATE) <> '" & CInt(inputValue) & "' "
                        Case 3
                            searchSQL = " AND DAY(his.BUSINESS_DATE) <> '" & CInt(inputValue) & "' "
                    End Select

                ElseIf conditionindex = 2 Then
                    '以前
                    Select Case dateIndex
                        ' Before and after exist only for the full-date, year-month and year
                        ' shapes, and they use strict < and >. For the month, day and month-day
                        ' shapes, searchSQL stays as it was passed in.
                        Case 6
                            searchSQL = " AND his.BUSINESS_DATE < '" & inputValue & "'"
                        Case 4
                            searchSQL = " AND SUBSTRING(CONVERT(VARCHAR(100),his.BUSINESS_DATE,111),0,8) < '" & inputValue & "' "
                        Case 1
                            searchSQL = " AND YEAR(his.BUSINESS_DATE) < '" & inputValue & "' "
                    End Select

                ElseIf conditionindex = 3 Then
                    '以降
                    Select Case dateIndex
                        Case 6
                            searchSQL = " AND his.BUSINESS_DATE > '" & inputValue & "'"
                        Case 4
                            searchSQL = " AND SUBSTRING(CONVERT(VARCHAR(100),his.BUSINESS_DATE,111),0,8) > '" & inputValue & "' "
                        Case 1
                            searchSQL = " AND YEAR(his.BUSINESS_DATE) > '" & inputValue & "' "
                    End Select

                End If

                ' Once the SQL is built, inputValue is replaced by 年/月/日 display text for the
                ' subject line, using only the parts the shape uses.
                Select Case dateIndex
                    Case 6
                        inputValue = yearValue & "年" & monthValue & "月" & dayValue & "日"
                    Case 4
                        inputValue = yearValue & "年" & monthValue & "月"
                    Case 5
                        inputValue = monthValue & "月" & dayValue & "日"
                    Case 1
                        inputValue = yearValue & "年"
                    Case 2
                        inputValue = monthValue & "月"
                    Case 3
                        inputValue = dayValue & "日"
                End Select

            ElseIf selectindex = 1 Then
                '販促種類

                inputValue = grp_history.Controls("cmb_histoy_kind_" & itemNumber).Text

                ' Only the two conditions that setHistoryitems lists for index 1 are handled here.
                If conditionindex = 0 Then
                    'に等しい
                    searchSQL = " AND his.BUSINESS_KIND = '" & escapeStr(inputValue) & "'"
                ElseIf conditionindex = 1 Then
                    'に等しくない
                    searchSQL = " AND his.BUSINESS_KIND <> '" & escapeStr(inputValue) & "'"
                End If

            ElseIf selectindex = 2 Then
                '件名
                inputValue = subject & grp_history.Controls("txt_history_subject_" & itemNumber).Text

                ' The eight branches follow the order of the labels setHistoryitems adds for
                ' indices 2 and 3. Contains uses %x%, starts-with uses x%, and ends-with uses %x.
                ' The ESCAPE '#' clause must agree with the escaping that escapeStrForLikeSearch
                ' applies; the exact-match branches use escapeStr instead.
                If conditionindex = 0 Then
                    'を含む
                    searchSQL = " AND his.SUBJECT LIKE '%" & escapeStrForLikeSearch(inputValue) & "%' ESCAPE '#'"
                ElseIf conditionindex = 1 Then
                    'を含まない
                    searchSQL = " AND his.SUBJECT NOT LIKE '%" & escapeStrForLikeSearch(inputValue) & "%' ESCAPE '#'"
                ElseIf conditionindex = 2 Then
                    'に等しい
                    searchSQL = " AND his.SUBJECT = '" & escapeStr(inputValue) & "'"
                ElseIf conditionindex = 3 Then
                    'に等しくない
                    searchSQL = " AND his.SUBJECT <> '" & escapeStr(inputValue) & "'"
                ElseIf conditionindex = 4 Then
                    'で始まる
                    searchSQL = " AND his.SUBJECT LIKE '" & escapeStrForLikeSearch(inputValue) & "%' ESCAPE '#'"
                ElseIf conditionindex = 5 Then
                    'で始まらない
                    searchSQL = " AND his.SUBJECT NOT LIKE '" & escapeStrForLikeSearch(inputValue) & "%' ESCAPE '#'"
                ElseIf conditionindex = 6 Then
                    'で終わる
                    searchSQL = " AND his.SUBJECT LIKE '%" & escapeStrForLikeSearch(inputValue) & "' ESCAPE '#'"
                ElseIf conditionindex = 7 Then
                    'で終わらない
                    searchSQL = " AND his.SUBJECT NOT LIKE '%" & escapeStrForLikeSearch(inputValue) & "' ESCAPE '#'"

                End If

            ElseIf selectindex = 3 Then
                '営業マン
                inputValue = grp_history.Controls("cmb_history_salesman_" & itemNumber).Text

                ' This uses the same eight-branch pattern as the subject field, applied to the
                ' SALESMAN column.
                If conditionindex = 0 Then
                    'を含む
                    searchSQL = " AND his.SALESMAN LIKE '%" & escapeStrForLikeSearch(inputValue) & "%' ESCAPE '#'"
                ElseIf conditionindex = 1 Then
                    'を含まない
                    searchSQL = " AND his.SALESMAN NOT LIKE '%" & escapeStrForLikeSearch(inputValue) & "%' ESCAPE '#'"
                ElseIf conditionindex = 2 Then
                    'に等しい
                    searchSQL = " AND his.SALESMAN = '" & escapeStr(inputValue) & "'"
                ElseIf conditionindex = 3 Then
                    'に等しくない
                    searchSQL = " AND his.SALESMAN <> '" & escapeStr(inputValue) & "'"
                ElseIf conditionindex = 4 Then
                    'で始まる
                    searchSQL = " AND his.SALESMAN LIKE '" & escapeStrForLikeSearch(inputValue) & "%' ESCAPE '#'"
                ElseIf conditionindex = 5 Then
                    'で始まらない
                    searchSQL = " AND his.SALESMAN NOT LIKE '" & escapeStrForLikeSearch(inputValue) & "%' ESCAPE '#'"
                ElseIf conditionindex = 6 Then
                    'で終わる
                    searchSQL = " AND his.SALESMAN LIKE '%" & escapeStrForLikeSearch(inputValue) & "' ESCAPE '#'"
                ElseIf conditionindex = 7 Then
                    'で終わらない
                    searchSQL = " AND his.SALESMAN NOT LIKE '%" & escapeStrForLikeSearch(inputValue) & "' ESCAPE '#'"
                End If

            End If

            ' Only the empty subject is returned.
            Return subject

        Catch ex As Exception

            Dim oClsLog As New clsLog
            oClsLog.outErrLog(ex.Message & vbNewLine & ex.StackTrace)
            Call ErrMsgDialog_2(getErrMsg("90001", ex))
            End

        End Try

    End Function
#End Region

#Region "履歴項目の項目を設定する"
    '--------------------------------------------------------------------------
    '	機能	: 履歴項目の項目を設定する
    '	
    '	返り値	: 
    '	機能説明	: 
    '	備考	: 
    '--------------------------------------------------------------------------
    Private Sub setHistoryitems(ByVal itemNumber As Integer, ByVal selectindex As Integer)

        Dim oCombo As ComboBox
        Dim sPanelName As String
        Dim frm As frm_search_condition_range

        Dim Height As Integer
        Dim intCnt As Integer
        Dim pPoint As New Point

        Try
            '第2条件行以降は設定処理をスキップする。
            If itemNumber > 1 Then
                ' The layout, condition list and dialog apply only to row 1.
                Exit Sub
            End If

            '第1条件行と第2条件行によって高さを調整
            If itemNumber = 1 Then
                ' Each input's Y position is 16 plus this offset, so row 1 sits at Y 16.
                Height = 0
            ElseIf itemNumber = 2 Then
                Height = 20
            ElseIf itemNumber = 3 Then
                Height = 40
            End If

            ' Controls returns a Control, and assigning it to a ComboBox relies on Option Strict
            ' Off. A control of another type here would throw.
            oCombo = grp_history.Controls("cmb_history_Condition" & itemNumber)
            ' The list is cleared so that switching fields drops the previous field's conditions.
            oCombo.Items.Clear()

            ' The four date conditions are listed, but the combo is hidden again below for the
            ' date field.
            If selectindex = 0 Then

                oCombo.Items.Add("に等しい")
                oCombo.Items.Add("に等しくない")
                oCombo.Items.Add("より前")
                oCombo.Items.Add("より後")

            End If


            If selectindex = 1 Then

                oCombo.Items.Add("に等しい")
                oCombo.Items.Add("に等しくない")

            End If

            If selectindex = 2 Or selectindex = 3 Then

                oCombo.Items.Add("を含む")
                oCombo.Items.Add("を含まない")
                oCombo.Items.Add("に等しい")
                oCombo.Items.Add("に等しくない")
                oCombo.Items.Add("で始まる")
                oCombo.Items.Add("で始まらない")
                oCombo.Items.Add("で終わる")
                oCombo.Items.Add("で終わらない")

            End If

            ' This needs a non-empty list. A selectindex outside 0 to 3 leaves the list empty, the
            ' assignment throws ArgumentOutOfRangeException, and the Catch ends the application.
            oCombo.SelectedIndex = 0

            grp_history.Controls("cmb_history_Condition" & itemNumber).Visible = True

            ' The dialog is created on every call and disposed at the end, even when it is never
            ' shown.
            frm = New frm_search_condition_range

            ' Every input is hidden first, so only the one chosen below ends up visible.
            Call setHistoryItemVisible(itemNumber, False)

            '営業日
            If selectindex = 0 Then

                pPoint.X = 126
                pPoint.Y = 16 + Height
                grp_history.Controls("txt_history_birthday_" & itemNumber).Location = pPoint
                ' Any earlier range text is cleared here. If the dialog below is cancelled, the
                ' text stays empty, and checkHistory then reports the date as invalid.
                grp_history.Controls("txt_history_birthday_" & itemNumber).Text = ""
                grp_history.Controls("txt_history_birthday_" & itemNumber).Visible = True

                ' The button sits at X 335, 4 pixels higher than the text box beside it.
                pPoint.X = 335
                pPoint.Y = 12 + Height
                grp_history.Controls("btn_history_" & itemNumber).Location = pPoint
                grp_history.Controls("btn_history_" & itemNumber).Visible = True

                ' The condition combo is hidden because the range dialog supplies the date
                ' condition.
                grp_history.Controls("cmb_history_Condition" & itemNumber).Visible = False

            ElseIf selectindex = 1 Then
                '販促種類

                pPoint.X = 126
                pPoint.Y = 16 + Height
                grp_history.Controls("cmb_histoy_kind_" & itemNumber).Location = pPoint
                grp_history.Controls("cmb_histoy_kind_" & itemNumber).Text = ""
                grp_history.Controls("cmb_histoy_kind_" & itemNumber).Visible = True


            ElseIf selectindex = 2 Then
                '件名

                pPoint.X = 126
                pPoint.Y = 16 + Height
                grp_history.Controls("txt_history_subject_" & itemNumber).Location = pPoint
                grp_history.Controls("txt_history_subject_" & itemNumber).Text = ""
                grp_history.Controls("txt_history_subject_" & itemNumber).Visible = True

            ElseIf selectindex = 3 Then
                '営業マン

                pPoint.X = 126
                pPoint.Y = 16 + Height
                grp_history.Controls("cmb_history_salesman_" & itemNumber).Location = pPoint
                grp_history.Controls("cmb_history_salesman_" & itemNumber).Text = ""
                grp_history.Controls("cmb_history_salesman_" & itemNumber).Visible = True

            End If


            '初期表示ではない場合、
            If selectindex = 0 And mInitFlg = False Then

                ' While mInitFlg is set, the date dialog is skipped and only the layout is
                ' prepared.
                frm.mDataKbn = 0
                frm.mItemName = "営業日"

                grp_history.Controls("btn_history_" & itemNumber).Text = "日付指定"

                If txt_history_birthday_1.Text = "" Then
                    ' -1 tells the dialog that each of its two slots starts with nothing selected.
                    For intCnt = 0 To 1
                        frm.mInitYearIndex(intCnt) = -1
                        frm.mInitMonthIndex(intCnt) = -1
                        frm.mInitDayIndex(intCnt) = -1
                        frm.mInitDateConditionIndex(intCnt) = -1
                    Next
                Else

                    For intCnt = 0 To 1
                        ' intCnt + 21 maps dialog slots 0 and 1 to hidden combos 21 and 22.
                        frm.mInitYearIndex(intCnt) = CType(grp_history.Controls("cmb_year_" & intCnt + 21), ComboBox).SelectedIndex
                        frm.mInitMonthIndex(intCnt) = CType(grp_history.Controls("cmb_month_" & intCnt + 21), ComboBox).SelectedIndex
                        frm.mInitDayIndex(intCnt) = CType(grp_history.Controls("cmb_day_" & intCnt + 21), ComboBox).SelectedIndex
                        frm.mInitDateConditionIndex(intCnt) = CType(grp_history.Controls("cmb_condition" & intCnt + 21), ComboBox).SelectedIndex
                    Next
                End If

                ' Values are copied back only on OK; a cancel leaves the hidden combos and text
                ' unchanged.
                If frm.ShowDialog() = Windows.Forms.DialogResult.OK Then

                    '新しい条件を取得
                    SetHiddenCombo(grp_history, 0, "cmb_Condition", 20)

                    '営業日の値を入れる
                    txt_history_birthday_1.Text = DispDateRange(frm.mCondition, frm.mItem1, frm.mItem2, frm.mItem3)

                    For intCnt = 1 To 2
                        CType(grp_history.Controls("cmb_year_" & intCnt + 20), ComboBox).SelectedIndex = _
                    CType(frm.pnl_Date.Controls("cmb_year_" & intCnt), ComboBox).SelectedIndex

                        CType(grp_history.Controls("cmb_month_" & intCnt + 20), ComboBox).SelectedIndex = _
                    CType(frm.pnl_Date.Controls("cmb_month_" & intCnt), ComboBox).SelectedIndex

                        CType(grp_history.Controls("cmb_day_" & intCnt + 20), ComboBox).SelectedIndex = _
                        CType(frm.pnl_Date.Controls("cmb_day_" & intCnt), ComboBox).SelectedIndex

                        CType(grp_history.Controls("cmb_condition" & intCnt + 20), ComboBox).SelectedIndex = _
                    CType(frm.pnl_Date.Controls("cmb_Date_Condition" & intCnt), ComboBox).SelectedIndex
                    Next

                End If

            End If

            ' This is reached on every path that does not throw; after an exception, End stops the
            ' application instead.
            frm.Dispose()


        Catch ex As Exception

            Dim oClsLog As New clsLog
            oClsLog.outErrLog(ex.Message & vbNewLine & ex.StackTrace)
            Call ErrMsgDialog_2(getErrMsg("90001", ex))
            End

        End Try


    End Sub
#End Region

#Region "履歴の入力項目の検証を行います。"
    '--------------------------------------------------------------------------
    '	機能	: 履歴の入力項目の検証を行います。
    '	
    '	返り値	: 
    '	機能説明	: 
    '	備考	: 
    '--------------------------------------------------------------------------
    Private Function checkHistory(ByVal itemNumber As Integer, ByVal selectindex As Integer) As String

        Dim inputValue As String
        Dim errMsg As String

        Try

            ' Messages are collected as lines, and an empty result means the row is valid.
            errMsg = ""

            If selectindex = 0 Then

                ' For the date field, only the presence of range text is checked, not its content.
                If grp_history.Controls("txt_History_birthday_" & itemNumber).Text = "" Then
                    errMsg = errMsg & "営業日が正しくありません。" & vbNewLine
                End If


            ElseIf selectindex = 1 Then
                '販促種類

                inputValue = grp_history.Controls("cmb_histoy_kind_" & itemNumber).Text


                If inputValue = "" Then
                    errMsg = errMsg & "販促種類が入力されていません。" & vbNewLine
                End If

            ElseIf selectindex = 2 Then
                '件名

                inputValue = grp_history.Controls("txt_history_subject_" & itemNumber).Text

                If inputValue = "" Then
                    errMsg = errMsg & "件名が入力されていません。" & vbNewLine
                End If


            ElseIf selectindex = 3 Then
                '営業マン

                If grp_history.Controls("cmb_history_salesman_" & itemNumber).Text = "" Then
                    errMsg = errMsg & "担当者が入力されていません。" & vbNewLine
                End If

            End If

            ' A selectindex outside 0 to 3 returns an empty string, so no error is reported.
            Return errMsg

        Catch ex As Exception

            ' A missing control name here ends the application after logging.
            Dim oClsLog As New clsLog
            oClsLog.outErrLog(ex.Message & vbNewLine & ex.StackTrace)
            Call ErrMsgDialog_2(getErrMsg("90001", ex))
            End

        End Try

    End Function
#End Region

#Region "過去住宅設備情報１のチェックボックスのチェック状態が変化した場合に動作します。"
    '--------------------------------------------------------------------------
    '	機能	: 過去住宅設備情報１のチェックボックスのチェック状態が変化した場合に動作します。
    '	
    '	返り値	: 
    '	機能説明	: 
    '	備考	: 
    '--------------------------------------------------------------------------
    Private Sub chk_House1_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chk_House1.CheckedChanged

        ' The field combo and condition combo follow the checkbox, and setHouseItemEnable applies
        ' the same state to row 1's inputs.
        cmb_House1.Enabled = chk_House1.Checked
        cmb_House_Condition1.Enabled = chk_House1.Checked

        Call Me.setHouseItemEnable(1, chk_House1.Checked)

    End Sub
#End Region

#Region "過去住宅設備情報１のセレクトインデックス変更"
    '--------------------------------------------------------------------------
    '	機能	: 過去住宅設備情報１のコンボボックスの選択変更で動作します。
    '	
    '	返り値	: 
    '	機能説明	: 
    '	備考	: 
    '--------------------------------------------------------------------------
    Private Sub cmb_House1_SelectionChangeCommitted(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmb_House1.SelectionChangeCommitted
        ' SelectionChangeCommitted fires only when the user changes the selection. Setting
        ' cmb_House1.SelectedIndex in code does not rebuild the row.
        Call setHouseitems(1, cmb_House1.SelectedIndex)
    End Sub
#End Region

End Class
