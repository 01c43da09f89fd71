' Builds, lays out and validates the history (経過履歴) search rows of a search-condition form, and
' wires six family rows' checkboxes and combos to shared helpers. For each history row,
' setHistoryitems fills the condition combo and shows the input controls for the chosen field.
' checkHistory returns that row's error text, and setHistoryCond turns the row into an AND clause
' on the his table plus a readable label. All three methods share the field index (0 business
' date, 1 promotion kind, 2 subject, 3 salesman) and the order of the condition combo's items,
' which setHistoryCond reads back as conditionindex. They share no fields; each finds its controls
' in grp_history by a name joined to the row number, and on any exception it logs the error, shows
' a dialog and ends the program.
Partial Public Class frm_search_condition_backup
    Inherits System.Windows.Forms.Form

    '経過履歴の検索条件設定　引数：項目番号 ＜整数型＞、選択インデックス ＜整数型＞、条件インデックス ＜文字列型＞
    Private Function setHistoryCond(ByVal itemNumber As Integer, ByVal selectindex As Integer, _
                                    ByVal conditionindex As String, ByRef inputValue As String, ByRef searchSQL As String) As String

        Try
            ' conditionTitle is never assigned after this, so both the function's return value and
            ' the prefix added to the subject text are empty; the results that matter come back
            ' through the ByRef searchSQL and inputValue.
            Dim conditionTitle As String = ""
            If selectindex = 0 Then
                '経過履歴の場合

                Dim hisYear As String = grp_history.Controls("cmb_history_year_" & itemNumber).Text
                Dim hisMonth As String = grp_history.Controls("cmb_history_month_" & itemNumber).Text
                Dim hisDay As String = grp_history.Controls("cmb_history_day_" & itemNumber).Text
                '営業日の入力状態チェック
                Dim hsType As Integer
                ' getSearchType receives inputValue by reference, and the value it leaves there is
                ' what every clause below compares against; the case comments give the codes: 1
                ' year, 2 month, 3 day, 4 year-month, 5 month-day, 6 full date.
                hsType = getSearchType(hisYear, hisMonth, hisDay, inputValue)

                '検索条件設定
                If conditionindex = 0 Then
                    Select Case hsType
                        Case 6 '年月日
                            searchSQL = " AND his.BUSINESS_DATE = '" & mdl_Common.escapeStr(inputValue) & "'"
                        Case 4 '年月
                            ' Style 111 renders the date as yyyy/mm/dd, and SQL Server's SUBSTRING
                            ' starting at position 0 with length 8 returns only the first seven
                            ' characters, yyyy/mm, so inputValue has to arrive in that form to
                            ' match.
                            searchSQL = " AND SUBSTRING(CONVERT(VARCHAR(100),his.BUSINESS_DATE,111),0,8) = '" & mdl_Common.escapeStr(inputValue) & "' "
                        Case 5 '月日
                            ' Characters 6 to 10 of yyyy/mm/dd are mm/dd, so a month-day search
                            ' matches that day in every year.
                            searchSQL = " AND SUBSTRING(CONVERT(VARCHAR(100),his.BUSINESS_DATE,111),6,5) = '" & mdl_Common.escapeStr(inputValue) & "' "
                        Case 1 '年
                            searchSQL = " AND YEAR(his.BUSINESS_DATE) = '" & mdl_Common.escapeStr(inputValue) & "' "
                        Case 2 '月
                            ' Month and day go through CInt instead of escapeStr, so a non-numeric
                            ' entry throws here and reaches the Catch, which ends the program.
                            searchSQL = " AND MONTH(his.BUSINESS_DATE) = '" & CInt(inputValue) & "' "
                        Case 3 '日
                            searchSQL = " AND DAY(his.BUSINESS_DATE) = '" & CInt(inputValue) & "' "
                    End Select
                ElseIf conditionindex = 1 Then
                    Select Case hsType
                        Case 6 '年月日
                            searchSQL = " AND his.BUSINESS_DATE <> '" & mdl_Common.escapeStr(inputValue) & "'"
                        Case 4 '年月
                            searchSQL = " AND SUBSTRING(CONVERT(VARCHAR(100),his.BUSINESS_DATE,111),0,8) <> '" & mdl_Common.escapeStr(inputValue) & "' "
                        Case 5 '月日
                            searchSQL = " AND SUBSTRING(CONVERT(VARCHAR(100),his.BUSINESS_DATE,111),6,5) <> '" & mdl_Common.escapeStr(inputValue) & "' "
                        Case 1 '年
                            searchSQL = " AND YEAR(his.BUSINESS_DATE) <> '" & mdl_Common.escapeStr(inputValue) & "' "
                        Case 2 '月
                            searchSQL = " AND MONTH(his.BUSINESS_DATE) <> '" & CInt(inputValue) & "' "
                        Case 3 '日
                            searchSQL = " AND DAY(his.BUSINESS_DATE) <> '" & CInt(inputValue) & "' "
                    End Select
                ElseIf conditionindex = 2 Then
                    ' Before/after has clauses only for full date, year-month and year; for
                    ' month-day, month or day codes searchSQL keeps whatever the caller passed in,
                    ' and checkHistory reports those combinations with condition index above 1 as
                    ' errors.
                    Select Case hsType
                        Case 6 '年月日
                            searchSQL = " AND his.BUSINESS_DATE < '" & mdl_Common.escapeStr(inputValue) & "'"
                        Case 4 '年月
                            ' The column side is zero-padded by style 111, so this text comparison
                            ' follows date order as long as inputValue uses the same padding.
                            searchSQL = " AND SUBSTRING(CONVERT(VARCHAR(100),his.BUSINESS_DATE,111),0,8) < '" & mdl_Common.escapeStr(inputValue) & "' "
                        Case 1 '年
                            searchSQL = " AND YEAR(his.BUSINESS_DATE) < '" & mdl_Common.escapeStr(inputValue) & "' "
                    End Select
                ElseIf conditionindex = 3 Then
                    Select Case hsType
                        Case 6 '年月日
                            searchSQL = " AND his.BUSINESS_DATE > '" & mdl_Common.escapeStr(inputValue) & "'"
                        Case 4 '年月
                            searchSQL = " AND SUBSTRING(CONVERT(VARCHAR(100),his.BUSINESS_DATE,111),0,8) > '" & mdl_Common.escapeStr(inputValue) & "' "
                        Case 1 '年
                            searchSQL = " AND YEAR(his.BUSINESS_DATE) > '" & mdl_Common.escapeStr(inputValue) & "' "
                    End Select
                End If

                '表示用条件名の取得
                Select Case hsType
                    Case 6
                        inputValue = hisYear & "年" & hisMonth & "月" & hisDay & "日"
                    Case 4
                        inputValue = hisYear & "年" & hisMonth & "月"
                    Case 5
                        inputValue = hisMonth & "月" & hisDay & "日"
                    Case 1
                        inputValue = hisYear & "年"
                    Case 2
                        inputValue = hisMonth & "月"
                    Case 3
                        inputValue = hisDay & "日"
                End Select

            ElseIf selectindex = 1 Then
                '販促種類の場合

                inputValue = grp_history.Controls("cmb_histoy_kind_" & itemNumber).Text
                '検索条件設定
                If conditionindex = 0 Then
                    ' Only indexes 0 and 1 are handled, matching the two conditions
                    ' setHistoryitems offers for the kind field; any other index leaves searchSQL
                    ' unchanged.
                    searchSQL = " AND his.BUSINESS_KIND = '" & mdl_Common.escapeStr(inputValue) & "'"
                ElseIf conditionindex = 1 Then
                    searchSQL = " AND his.BUSINESS_KIND <> '" & mdl_Common.escapeStr(inputValue) & "'"
                End If

            ElseIf selectindex = 2 Then
                '件名の場合
                inputValue = conditionTitle & grp_history.Controls("txt_history_subject_" & itemNumber).Text
                '検索条件設定
                If conditionindex = 0 Then
                    ' LIKE patterns pass the text through escapeStrForLikeSearch and declare # as
                    ' the escape character, while the exact matches at indexes 2 and 3 use
                    ' escapeStr; indexes 4 to 7 drop the leading or trailing % to give starts-with
                    ' and ends-with matches.
                    searchSQL = " AND his.SUBJECT LIKE '%" & mdl_Common.escapeStrForLikeSearch(inputValue) & "%' ESCAPE '#'"
                ElseIf conditionindex = 1 Then
                    searchSQL = " AND his.SUBJECT NOT LIKE '%" & mdl_Common.escapeStrForLikeSearch(inputValue) & "%' ESCAPE '#'"
                ElseIf conditionindex = 2 Then
                    searchSQL = " AND his.SUBJECT = '" & mdl_Common.escapeStr(inputValue) & "'"
                ElseIf conditionindex = 3 Then
                    searchSQL = " AND his.SUBJECT <> '" & mdl_Common.escapeStr(inputValue) & "'"
                ElseIf conditionindex = 4 Then
                    searchSQL = " AND his.SUBJECT LIKE '" & mdl_Common.escapeStrForLikeSearch(inputValue) & "%' ESCAPE '#'"
                ElseIf conditionindex = 5 Then
                    searchSQL = " AND his.SUBJECT NOT LIKE '" & mdl_Common.escapeStrForLikeSearch(inputValue) & "%' ESCAPE '#'"
                ElseIf conditionindex = 6 Then
                    searchSQL = " AND his.SUBJECT LIKE '%" & mdl_Common.escapeStrForLikeSearch(inputValue) & "' ESCAPE '#'"
                ElseIf conditionindex = 7 Then
                    searchSQL = " AND his.SUBJECT NOT LIKE '%" & mdl_Common.escapeStrForLikeSearch(inputValue) & "' ESCAPE '#'"
                End If

            ElseIf selectindex = 3 Then
                '担当者の場合

                inputValue = grp_history.Controls("cmb_history_salesman_" & itemNumber).Text

                '検索条件設定
                If conditionindex = 0 Then
                    ' The salesman field uses the same eight indexes and patterns as the subject,
                    ' applied to his.SALESMAN.
                    searchSQL = " AND his.SALESMAN LIKE '%" & mdl_Common.escapeStrForLikeSearch(inputValue) & "%' ESCAPE '#'"
                ElseIf conditionindex = 1 Then
                    searchSQL = " AND his.SALESMAN NOT LIKE '%" & mdl_Common.escapeStrForLikeSearch(inputValue) & "%' ESCAPE '#'"
                ElseIf conditionindex = 2 Then
                    searchSQL = " AND his.SALESMAN = '" & mdl_Common.escapeStr(inputValue) & "'"
                ElseIf conditionindex = 3 Then
                    searchSQL = " AND his.SALESMAN <> '" & mdl_Common.escapeStr(inputValue) & "'"
                ElseIf conditionindex = 4 Then
                    searchSQL = " AND his.SALESMAN LIKE '" & mdl_Common.escapeStrForLikeSearch(inputValue) & "%' ESCAPE '#'"
                ElseIf conditionindex = 5 Then
                    searchSQL = " AND his.SALESMAN NOT LIKE '" & mdl_Common.escapeStrForLikeSearch(inputValue) & "%' ESCAPE '#'"
                ElseIf conditionindex = 6 Then
                    searchSQL = " AND his.SALESMAN LIKE '%" & mdl_Common.escapeStrForLikeSearch(inputValue) & "' ESCAPE '#'"
                ElseIf conditionindex = 7 Then
                    searchSQL = " AND his.SALESMAN NOT LIKE '%" & mdl_Common.escapeStrForLikeSearch(inputValue) & "' ESCAPE '#'"
                End If
            End If

            setHistoryCond = conditionTitle
        Catch ex As Exception
            ' A failure is written to the error log with its stack trace and shown with message
            ' 90001, then End stops the whole application instead of returning to the caller.
            Dim errLog As New clsLog

            ' Exceptionを記録
            errLog.outErrLog(ex.Message & vbCrLf & ex.StackTrace)

            ' Exceptionが発生したことの通知
            ErrMsgDialog_2(getErrMsg("90001", ex))

            ' 異常終了
            End
        End Try
    End Function

    '項目の設定　引数：項目番号 ＜整数型＞、選択インデックス ＜整数型＞
    Private Sub setHistoryitems(ByVal itemNumber As Integer, ByVal selectindex As Integer)
        Try

            Dim cmbCondition As ComboBox
            Dim rowOffsetY As Integer
            Dim Buttonposition As Point = New Point()
            Dim itemPosY As Integer
            '項目番号による表示位置のずれ
            If itemNumber = 1 Then
                ' Each history row sits 20 pixels below the previous one; an itemNumber other than
                ' 1 to 3 keeps offset 0 and is drawn at row 1's height.
                rowOffsetY = 0
            ElseIf itemNumber = 2 Then
                rowOffsetY = 20
            ElseIf itemNumber = 3 Then
                rowOffsetY = 40
            End If
            ' Unlike the input controls, the condition combo's name has no underscore before the
            ' row number.
            cmbCondition = grp_history.Controls("cmb_history_Condition" & itemNumber)
            ' The list is cleared and refilled so that its order matches conditionindex in
            ' setHistoryCond; reordering these strings changes which SQL operator each choice
            ' produces.
            cmbCondition.Items.Clear()

            If selectindex = 0 Then
                cmbCondition.Items.Add("である")
                cmbCondition.Items.Add("でない")
                cmbCondition.Items.Add("より前")
                cmbCondition.Items.Add("より後")
            End If

            If selectindex = 1 Then
                cmbCondition.Items.Add("である")
                cmbCondition.Items.Add("でない")
            End If

            If selectindex = 2 Or selectindex = 3 Then
                cmbCondition.Items.Add("を含む")
                cmbCondition.Items.Add("を含まない")
                cmbCondition.Items.Add("である")
                cmbCondition.Items.Add("でない")
                cmbCondition.Items.Add("で始まる")
                cmbCondition.Items.Add("で始まらない")
                cmbCondition.Items.Add("で終わる")
                cmbCondition.Items.Add("で終わらない")
            End If

            ' Resets the condition to the first choice; selectindex must be 0 to 3, because for
            ' any other value the list stays empty and setting index 0 throws into the Catch.
            cmbCondition.SelectedIndex = 0

            ' setHistoryItemVisible is called with False before the controls for the chosen field
            ' are placed and made visible below.
            setHistoryItemVisible(itemNumber, False)

            If selectindex = 0 Then
                '経過履歴の場合

                Buttonposition.X = 126
                ' Date controls line up left to right at X 126, 178, 193, 232, 250 and 289, all at
                ' Y 16 plus the row offset, so row 3 sits at Y 56.
                Buttonposition.Y = 16 + rowOffsetY
                grp_history.Controls("cmb_history_year_" & itemNumber).Location = Buttonposition
                ' The date starts as today, so a freshly chosen date row has all three parts
                ' filled, which is the full-date case in checkHistory and setHistoryCond.
                grp_history.Controls("cmb_history_year_" & itemNumber).Text = Now.Year
                grp_history.Controls("cmb_history_year_" & itemNumber).Visible = True

                itemPosY = 16 + rowOffsetY

                Buttonposition.X = 178
                Buttonposition.Y = itemPosY
                grp_history.Controls("lbl_history_year_" & itemNumber).Location = Buttonposition
                grp_history.Controls("lbl_history_year_" & itemNumber).Visible = True
                Buttonposition.X = 193
                Buttonposition.Y = itemPosY
                grp_history.Controls("cmb_history_month_" & itemNumber).Location = Buttonposition
                ' Month and day are zero-padded to two characters: month 4 becomes "04", while 11
                ' stays "11".
                grp_history.Controls("cmb_history_month_" & itemNumber).Text = IIf(Now.Month < 10, "0" & Now.Month, Now.Month)
                grp_history.Controls("cmb_history_month_" & itemNumber).Visible = True

                Buttonposition.X = 232
                Buttonposition.Y = itemPosY
                grp_history.Controls("lbl_history_month_" & itemNumber).Location = Buttonposition
                grp_history.Controls("lbl_history_month_" & itemNumber).Visible = True
                Buttonposition.X = 250
                Buttonposition.Y = itemPosY
                grp_history.Controls("cmb_history_day_" & itemNumber).Location = Buttonposition
                grp_history.Controls("cmb_history_day_" & itemNumber).Text = IIf(Now.Day < 10, "0" & Now.Day, Now.Day)
                grp_history.Controls("cmb_history_day_" & itemNumber).Visible = True

                Buttonposition.X = 289
                Buttonposition.Y = itemPosY
                grp_history.Controls("lbl_history_day_" & itemNumber).Location = Buttonposition
                grp_history.Controls("lbl_history_day_" & itemNumber).Visible = True

            ElseIf selectindex = 1 Then
                '販促種類の場合

                Buttonposition.X = 126
                Buttonposition.Y = 16 + rowOffsetY
                grp_history.Controls("cmb_histoy_kind_" & itemNumber).Location = Buttonposition
                ' The kind, subject and salesman inputs start empty, so checkHistory reports them
                ' until the user enters a value.
                grp_history.Controls("cmb_histoy_kind_" & itemNumber).Text = ""
                grp_history.Controls("cmb_histoy_kind_" & itemNumber).Visible = True

            ElseIf selectindex = 2 Then
                '件名の場合

                Buttonposition.X = 126
                Buttonposition.Y = 16 + rowOffsetY
                grp_history.Controls("txt_history_subject_" & itemNumber).Location = Buttonposition
                grp_history.Controls("txt_history_subject_" & itemNumber).Text = ""
                grp_history.Controls("txt_history_subject_" & itemNumber).Visible = True

            ElseIf selectindex = 3 Then
                '担当者の場合

                Buttonposition.X = 126
                Buttonposition.Y = 16 + rowOffsetY
                grp_history.Controls("cmb_history_salesman_" & itemNumber).Location = Buttonposition
                grp_history.Controls("cmb_history_salesman_" & itemNumber).Text = ""
                grp_history.Controls("cmb_history_salesman_" & itemNumber).Visible = True
            End If
        Catch ex As Exception
            ' Same handling as in setHistoryCond: log, 90001 dialog, End.
            Dim errLog As New clsLog

            ' Exceptionを記録
            errLog.outErrLog(ex.Message & vbCrLf & ex.StackTrace)

            ' Exceptionが発生したことの通知
            ErrMsgDialog_2(getErrMsg("90001", ex))

            ' 異常終了
            End
        End Try

    End Sub

    ''' <summary>
    ''' Returns the error lines for one history row, each ending in vbCrLf, or an empty string when
    ''' the row has nothing to report.
    ''' </summary>
    Private Function checkHistory(ByVal itemNumber As Integer, ByVal selectindex As Integer) As String
        Const checkDate As String = "営業日が正しくありません。"
        Const checkKind As String = "販促種類が入力されていません。"
        Const checkSubject As String = "件名が入力されていません。"
        Const checkSalesMan As String = "担当者が入力されていません。"

        Try
            Dim Msg As String = ""
            Dim inputvalue As String

            ' The date branches are tested in order, and each later one assumes the earlier ones
            ' failed; year alone, or year with month, matches none of them, so those pass with any
            ' condition.
            If selectindex = 0 Then
                If grp_history.Controls("cmb_history_year_" & itemNumber).Text <> "" And _
                    grp_history.Controls("cmb_history_month_" & itemNumber).Text <> "" And _
                    grp_history.Controls("cmb_history_day_" & itemNumber).Text <> "" Then

                    ' With all three parts filled, validity is left to mdl_Common.checkDate, and
                    ' any nonzero result counts as invalid.
                    If mdl_Common.checkDate( _
                        grp_history.Controls("cmb_history_year_" & itemNumber).Text, _
                        grp_history.Controls("cmb_history_month_" & itemNumber).Text, _
                        grp_history.Controls("cmb_history_day_" & itemNumber).Text) <> 0 Then
                        Msg += checkDate & vbCrLf
                    End If

                ElseIf grp_history.Controls("cmb_history_year_" & itemNumber).Text = "" And _
                    grp_history.Controls("cmb_history_month_" & itemNumber).Text = "" And _
                    grp_history.Controls("cmb_history_day_" & itemNumber).Text = "" Then

                    ' An all-empty date gives nothing to compare, so it is rejected.
                    Msg += checkDate & vbCrLf

                ElseIf grp_history.Controls("cmb_history_year_" & itemNumber).Text <> "" And _
                    grp_history.Controls("cmb_history_day_" & itemNumber).Text <> "" Then

                    ' Reached only with the month empty, since all three filled was caught above,
                    ' so year plus day without a month is always rejected.
                    Msg += checkDate & vbCrLf

                ElseIf grp_history.Controls("cmb_history_month_" & itemNumber).Text <> "" And _
                    grp_history.Controls("cmb_history_day_" & itemNumber).Text <> "" Then

                    ' Month and day without a year pass for である and でない, but before/after (index 2
                    ' or 3) have no month-day clause in setHistoryCond, so they are rejected.
                    If CType(grp_history.Controls("cmb_history_Condition" & itemNumber), ComboBox).SelectedIndex > 1 Then
                        Msg += checkDate & vbCrLf
                    End If

                ElseIf grp_history.Controls("cmb_history_year_" & itemNumber).Text = "" And _
                    grp_history.Controls("cmb_history_day_" & itemNumber).Text = "" Then

                    ' Month only: the same rule, because before/after have no month clause.
                    If CType(grp_history.Controls("cmb_history_Condition" & itemNumber), ComboBox).SelectedIndex > 1 Then
                        Msg += checkDate & vbCrLf
                    End If

                ElseIf grp_history.Controls("cmb_history_year_" & itemNumber).Text = "" And _
                    grp_history.Controls("cmb_history_month_" & itemNumber).Text = "" Then

                    ' Day only: the same rule, because before/after have no day clause.
                    If CType(grp_history.Controls("cmb_history_Condition" & itemNumber), ComboBox).SelectedIndex > 1 Then
                        Msg += checkDate & vbCrLf
                    End If
                End If
            ElseIf selectindex = 1 Then
                inputvalue = grp_history.Controls("cmb_histoy_kind_" & itemNumber).Text
                If inputvalue = "" Then
                    Msg += checkKind & vbCrLf
                End If
            ElseIf selectindex = 2 Then
                inputvalue = grp_history.Controls("txt_history_subject_" & itemNumber).Text
                If inputvalue = "" Then
                    Msg += checkSubject & vbCrLf
                End If
            ElseIf selectindex = 3 Then
                ' The salesman check reads the combo text directly, and only an empty string is
                ' reported.
                If grp_history.Controls("cmb_history_salesman_" & itemNumber).Text = "" Then
                    Msg += checkSalesMan & vbCrLf
                End If
            End If

            checkHistory = Msg
        Catch ex As Exception
            ' Same handling as in setHistoryCond: log, 90001 dialog, End.
            Dim errLog As New clsLog

            ' Exceptionを記録
            errLog.outErrLog(ex.Message & vbCrLf & ex.StackTrace)

            ' Exceptionが発生したことの通知
            ErrMsgDialog_2(getErrMsg("90001", ex))

            ' 異常終了
            End
        End Try
    End Function

#Region "家族"

    '家族チェック
    Private Sub chk_House1_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chk_House1.CheckedChanged
        ' Ticking a family row enables its field and condition combos and passes the same state to
        ' setHouseItemEnable; rows 2 to 6 repeat this with their own controls and number.
        cmb_House1.Enabled = chk_House1.Checked
        cmb_House_Condition1.Enabled = chk_House1.Checked
        setHouseItemEnable(1, chk_House1.Checked)
    End Sub

    '家族チェック
    Private Sub chk_House2_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chk_House2.CheckedChanged
        cmb_House2.Enabled = chk_House2.Checked
        cmb_House_Condition2.Enabled = chk_House2.Checked
        setHouseItemEnable(2, chk_House2.Checked)
    End Sub

    '家族チェック
    Private Sub chk_House3_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chk_House3.CheckedChanged
        cmb_House3.Enabled = chk_House3.Checked
        cmb_House_Condition3.Enabled = chk_House3.Checked
        setHouseItemEnable(3, chk_House3.Checked)
    End Sub

    '家族チェック
    Private Sub chk_House4_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chk_House4.CheckedChanged
        cmb_House4.Enabled = chk_House4.Checked
        cmb_House_Condition4.Enabled = chk_House4.Checked
        setHouseItemEnable(4, chk_House4.Checked)
    End Sub

    '家族チェック
    Private Sub chk_House5_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chk_House5.CheckedChanged
        cmb_House5.Enabled = chk_House5.Checked
        cmb_House_Condition5.Enabled = chk_House5.Checked
        setHouseItemEnable(5, chk_House5.Checked)
    End Sub

    '家族チェック
    Private Sub chk_House6_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chk_House6.CheckedChanged
        cmb_House6.Enabled = chk_House6.Checked
        cmb_House_Condition6.Enabled = chk_House6.Checked
        setHouseItemEnable(6, chk_House6.Checked)
    End Sub

    '家族コンボ
    Private Sub cmb_House1_SelectionChangeCommitted(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmb_House1.SelectionChangeCommitted
        ' SelectionChangeCommitted fires only when the user commits a choice, not when code sets
        ' SelectedIndex, so resetting the combo in code does not call setHouseitems again.
        setHouseitems(1, cmb_House1.SelectedIndex)
    End Sub

    '家族コンボ
    Private Sub cmb_House2_SelectionChangeCommitted(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmb_House2.SelectionChangeCommitted
        setHouseitems(2, cmb_House2.SelectedIndex)
    End Sub

    '家族コンボ
    Private Sub cmb_House3_SelectionChangeCommitted(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmb_House3.SelectionChangeCommitted
        setHouseitems(3, cmb_House3.SelectedIndex)
    End Sub

    '家族コンボ
    Private Sub cmb_House4_SelectionChangeCommitted(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmb_House4.SelectionChangeCommitted
        setHouseitems(4, cmb_House4.SelectedIndex)
    End Sub

    '家族コンボ
    Private Sub cmb_House5_SelectionChangeCommitted(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmb_House5.SelectionChangeCommitted
        setHouseitems(5, cmb_House5.SelectedIndex)
    End Sub

    '家族コンボ
    Private Sub cmb_House6_SelectionChangeCommitted(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmb_House6.SelectionChangeCommitted
        ' As with the other rows, the row number passed here must match the number in the names of
        ' this row's controls.
        setHouseitems(6, cmb_House6.SelectedIndex)
    End Sub
#End Region
End Class
