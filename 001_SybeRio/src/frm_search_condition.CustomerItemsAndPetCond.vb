' Sets up one customer search row and builds SQL clauses for pet search rows on this search form.
' setCustomerItems fills a row's operator combo to suit the chosen customer field, then places and
' shows the matching input control inside grp_customer. For birthday and order amount it opens
' frm_search_condition_range as a modal dialog, seeds it from hidden controls and copies the
' result back. setPetCond turns a pet row's field, operator index and textbox text into an AND
' clause, returned through its ByRef arguments. Both methods find controls by a name prefix plus
' the row number, and both log the error and end the application if anything throws.
Partial Public Class frm_search_condition
    Inherits System.Windows.Forms.Form

    '↓↓2014/12/10 ADD BEGIN
    ''' <summary>
    ''' 顧客に関する項目を設定する関数
    ''' </summary>
    ''' <param name="itemNumber">項目番号</param>
    Private Sub setCustomerItems(ByVal itemNumber As Integer, ByVal selectindex As Integer)
        ' Points at the row's existing condition combo once the lookup below runs; the new
        ' ComboBox made first is replaced straight away.
        Dim condCombo As ComboBox

        Try
            ' Any item number above 1 returns here before anything changes, so only row 1 (or a
            ' lower number) is laid out.
            If itemNumber > 1 Then
                Return
            End If

            Dim topP As Point
            topP = New Point()

            ' Each row sits 20 pixels below the previous one: 0, 20 and 40 for rows 1, 2 and 3.
            ' Any other number leaves the offset at 0.
            Dim top As Integer
            If itemNumber = 1 Then
                top = 0
            ElseIf itemNumber = 2 Then
                top = 20
            ElseIf itemNumber = 3 Then
                top = 40
            End If

            '条件コンボボックスを設定する
            Dim idx As Integer

            condCombo = New ComboBox
            ' The name is built from the row number, so row 1 resolves to cmb_Common_Condition1.
            ' If no control has that name, the cast gives Nothing and the Clear below throws into
            ' the Catch.
            condCombo = DirectCast(grp_customer.Controls("cmb_Common_Condition" & itemNumber), ComboBox)

            ' The list is rebuilt from scratch on each call, so switching fields never leaves
            ' operators from the previous field behind.
            condCombo.Items.Clear()

            ' Free-text fields get all eight operators, in this order: contains, not contains,
            ' equals, not equals, starts with, not starts with, ends with, not ends with.
            ' setPetCond reads a condition index in this same order.
            If selectindex = 0 Or selectindex = 1 Or selectindex = 3 Or selectindex = 4 Or selectindex = 8 Or selectindex = 13 Or selectindex = 14 Then

                condCombo.Items.Add("を含む")
                condCombo.Items.Add("を含まない")
                condCombo.Items.Add("に等しい")
                condCombo.Items.Add("に等しくない")
                condCombo.Items.Add("で始まる")
                condCombo.Items.Add("で始まらない")
                condCombo.Items.Add("で終わる")
                condCombo.Items.Add("で終わらない")

            ElseIf selectindex = 2 Or selectindex = 5 Or selectindex = 6 Or selectindex = 7 Then
                '郵便番号、TEL、携帯、FAX は「で終わる」「で終わらない」除くために２行に修正
                condCombo.Items.Add("を含む")
                condCombo.Items.Add("を含まない")
                condCombo.Items.Add("に等しい")
                condCombo.Items.Add("に等しくない")
                condCombo.Items.Add("で始まる")

            ElseIf selectindex = 9 Then
                ' Birthday (9) offers equals, not equals, before and after. Its combo is hidden
                ' again further down, because the range dialog collects the condition instead.
                condCombo.Items.Add("に等しい")
                condCombo.Items.Add("に等しくない")
                condCombo.Items.Add("より前")
                condCombo.Items.Add("より後")

            ElseIf selectindex = 10 Or selectindex = 11 Or selectindex = 12 Or selectindex >= 16 Then
                ' Sex, kind, rank and every free attribute (16 and up) compare against a fixed
                ' list, so only equals and not equals are offered.
                condCombo.Items.Add("に等しい")
                condCombo.Items.Add("に等しくない")

            ElseIf selectindex = 15 Then

                ' Order amount (15) puts at-least and at-most first, so index 0 here means "at
                ' least", not "contains".
                condCombo.Items.Add("以上")
                condCombo.Items.Add("以下")
                condCombo.Items.Add("に等しい")
                condCombo.Items.Add("に等しくない")
            End If

            ' For a selectindex below 0, no branch adds items, so setting index 0 on the empty
            ' combo throws ArgumentOutOfRangeException and the Catch ends the application.
            condCombo.SelectedIndex = 0

            ' This runs before the condition combo is made visible, so the combo ends up visible
            ' whatever the call did to it; the branches below then show only the one input the
            ' field needs.
            setCommonItemVisible(itemNumber, False)
            grp_customer.Controls("cmb_Common_Condition" & itemNumber).Visible = True

            ' The dialog is created on every call but only shown for birthday and order amount; it
            ' is disposed on the normal path further down.
            Dim frm_cust As New frm_search_condition_range

            If selectindex = 0 Then
                '顧客名

                topP.X = 126
                ' Inputs go at X 126, one row offset below the group's top edge. For row 1 this
                ' gives (126, 16).
                topP.Y = 16 + top

                grp_customer.Controls("txt_Common_name_" & itemNumber).Location = topP
                ' Clearing the text means a value typed for a previous field choice is not carried
                ' into the new one.
                grp_customer.Controls("txt_Common_name_" & itemNumber).Text = ""

                grp_customer.Controls("txt_Common_name_" & itemNumber).Visible = True
            ElseIf selectindex = 1 Then
                '読み仮名

                topP.X = 126
                topP.Y = 16 + top

                grp_customer.Controls("txt_Common_name_kana_" & itemNumber).Location = topP
                grp_customer.Controls("txt_Common_name_kana_" & itemNumber).Text = ""

                grp_customer.Controls("txt_Common_name_kana_" & itemNumber).Visible = True
            ElseIf selectindex = 2 Then
                '郵便番号

                topP.X = 126
                topP.Y = 16 + top

                grp_customer.Controls("txt_Common_zip_code_top_" & itemNumber).Location = topP
                grp_customer.Controls("txt_Common_zip_code_top_" & itemNumber).Text = ""

                grp_customer.Controls("txt_Common_zip_code_top_" & itemNumber).Visible = True
            ElseIf selectindex = 3 Then
                '住所1

                topP.X = 126
                topP.Y = 16 + top

                grp_customer.Controls("txt_Common_address1_" & itemNumber).Location = topP
                grp_customer.Controls("txt_Common_address1_" & itemNumber).Text = ""

                grp_customer.Controls("txt_Common_address1_" & itemNumber).Visible = True
            ElseIf selectindex = 4 Then
                '住所2

                topP.X = 126
                topP.Y = 16 + top

                grp_customer.Controls("txt_Common_address2_" & itemNumber).Location = topP
                grp_customer.Controls("txt_Common_address2_" & itemNumber).Text = ""

                grp_customer.Controls("txt_Common_address2_" & itemNumber).Visible = True
            ElseIf selectindex = 5 Then
                '電話番号

                topP.X = 126
                topP.Y = 16 + top

                grp_customer.Controls("txt_Common_phone_top_" & itemNumber).Location = topP
                grp_customer.Controls("txt_Common_phone_top_" & itemNumber).Text = ""

                grp_customer.Controls("txt_Common_phone_top_" & itemNumber).Visible = True
            ElseIf selectindex = 6 Then
                '携帯番号

                topP.X = 126
                topP.Y = 16 + top

                grp_customer.Controls("txt_Common_mobile_top_" & itemNumber).Location = topP
                grp_customer.Controls("txt_Common_mobile_top_" & itemNumber).Text = ""

                grp_customer.Controls("txt_Common_mobile_top_" & itemNumber).Visible = True
            ElseIf selectindex = 7 Then
                'ファックス

                topP.X = 126
                topP.Y = 16 + top

                grp_customer.Controls("txt_Common_fax_top_" & itemNumber).Location = topP
                grp_customer.Controls("txt_Common_fax_top_" & itemNumber).Text = ""

                grp_customer.Controls("txt_Common_fax_top_" & itemNumber).Visible = True
            ElseIf selectindex = 8 Then
                'メールアドレス

                topP.X = 126
                topP.Y = 16 + top

                grp_customer.Controls("txt_Common_mail_top_" & itemNumber).Location = topP
                grp_customer.Controls("txt_Common_mail_top_" & itemNumber).Text = ""


                grp_customer.Controls("txt_Common_mail_top_" & itemNumber).Visible = True
            ElseIf selectindex = 9 Then
                '↓↓2014/10/12 ADD BEGIN
                '生年月日

                topP.X = 126
                topP.Y = 16 + top

                grp_customer.Controls("txt_Common_birthday_" & itemNumber).Location = topP
                grp_customer.Controls("txt_Common_birthday_" & itemNumber).Text = ""


                grp_customer.Controls("txt_Common_birthday_" & itemNumber).Visible = True

                'コントロールの位置変更
                topP.X = 335

                ' The button's Y is 4 pixels above the textbox's (12 vs 16), so for row 1 it lands
                ' at (335, 12), to the right of the input.
                topP.Y = 12 + top

                grp_customer.Controls("btn_common_" & itemNumber).Location = topP
                grp_customer.Controls("btn_common_" & itemNumber).Visible = True

                '生年月日は日付選択のため、顧客名の条件コンボボックスは普段隠し
                grp_customer.Controls("cmb_Common_Condition" & itemNumber).Visible = False
            ElseIf selectindex = 10 Then
                '性別

                topP.X = 126
                topP.Y = 16 + top

                grp_customer.Controls("cmb_sex_" & itemNumber).Location = topP
                ' Sex and kind preselect a default value by text instead of clearing, so the row
                ' is never left empty for these fixed-choice fields.
                grp_customer.Controls("cmb_sex_" & itemNumber).Text = "男"

                grp_customer.Controls("cmb_sex_" & itemNumber).Visible = True
            ElseIf selectindex = 11 Then
                '区分

                topP.X = 126
                topP.Y = 16 + top

                grp_customer.Controls("cmb_kind_" & itemNumber).Location = topP
                grp_customer.Controls("cmb_kind_" & itemNumber).Text = "個人"

                grp_customer.Controls("cmb_kind_" & itemNumber).Visible = True
            ElseIf selectindex = 12 Then
                '顧客ランク

                topP.X = 126
                topP.Y = 16 + top

                grp_customer.Controls("cmb_customer_rank_" & itemNumber).Location = topP
                grp_customer.Controls("cmb_customer_rank_" & itemNumber).Text = ""

                grp_customer.Controls("cmb_customer_rank_" & itemNumber).Visible = True
            ElseIf selectindex = 13 Then
                '営業所担当者

                topP.X = 126
                topP.Y = 16 + top

                grp_customer.Controls("txt_salesman_name_" & itemNumber).Location = topP
                grp_customer.Controls("txt_salesman_name_" & itemNumber).Text = ""

                grp_customer.Controls("txt_salesman_name_" & itemNumber).Visible = True
            ElseIf selectindex = 14 Then
                '認識No
                topP.X = 126
                topP.Y = 16 + top

                grp_customer.Controls("txt_recognition_" & itemNumber).Location = topP
                grp_customer.Controls("txt_recognition_" & itemNumber).Text = ""

                grp_customer.Controls("txt_recognition_" & itemNumber).Visible = True
            ElseIf selectindex = 15 Then
                '受注金額
                topP.X = 126
                topP.Y = 16 + top

                grp_customer.Controls("txt_Common_order_money_" & itemNumber).Location = topP
                grp_customer.Controls("txt_Common_order_money_" & itemNumber).Text = ""


                grp_customer.Controls("txt_Common_order_money_" & itemNumber).Visible = True

                'コントロールの位置変更
                topP.X = 335

                topP.Y = 12 + top

                grp_customer.Controls("btn_common_" & itemNumber).Location = topP
                grp_customer.Controls("btn_common_" & itemNumber).Visible = True

                ' Order amount also hides its operator combo, because the range dialog supplies
                ' the amount conditions.
                grp_customer.Controls("cmb_Common_Condition" & itemNumber).Visible = False
                '↑↑2014/10/12 ADD END
            ElseIf selectindex >= 16 Then
                'フリー属性

                Dim attributeNm As String
                Dim attributeIndex As Integer

                ' The free attribute is resolved from the field combo's display text, not from
                ' selectindex, so the attribute's name must match what the lookup expects.
                attributeNm = grp_customer.Controls("cmb_Common" & itemNumber).Text
                ' The lookup turns the attribute name into an index of 1, 2 or 3. Each index owns
                ' its own combo (cmb_attribute_, cmb_attribute1_, cmb_attribute2_).
                attributeIndex = mdl_systemSQL.selectCustomerAttributeIndexByAttributeName(attributeNm)


                ' An index other than 1 to 3 matches no Case, so no input control is shown for
                ' that row.
                Select Case attributeIndex
                    Case 1
                        topP.X = 126
                        topP.Y = 16 + top

                        grp_customer.Controls("cmb_attribute_" & itemNumber).Location = topP
                        grp_customer.Controls("cmb_attribute_" & itemNumber).Text = ""

                        grp_customer.Controls("cmb_attribute_" & itemNumber).Visible = True
                    Case 2
                        topP.X = 126
                        topP.Y = 16 + top

                        grp_customer.Controls("cmb_attribute1_" & itemNumber).Location = topP
                        grp_customer.Controls("cmb_attribute1_" & itemNumber).Text = ""

                        grp_customer.Controls("cmb_attribute1_" & itemNumber).Visible = True
                    Case 3
                        topP.X = 126
                        topP.Y = 16 + top

                        grp_customer.Controls("cmb_attribute2_" & itemNumber).Location = topP
                        grp_customer.Controls("cmb_attribute2_" & itemNumber).Text = ""

                        grp_customer.Controls("cmb_attribute2_" & itemNumber).Visible = True
                End Select

            End If

            '↓↓2014/08/07 ADD BEGIN
            If selectindex = 9 Or selectindex = 15 Then
                ' This branches on cmb_Common1's own selection, not on the selectindex argument;
                ' it also sets the button caption and the dialog's data kind (0 for dates, 1 for
                ' money).
                Select Case cmb_Common1.SelectedIndex
                    Case 9   '生年月日
                        frm_cust.mDataKbn = 0
                        frm_cust.mItemName = "生年月日"

                        grp_customer.Controls("btn_common_" & itemNumber).Text = "日付指定"

                        ' An empty summary textbox means no range has been chosen yet, so every
                        ' dialog field starts at -1, the ComboBox value for "nothing selected".
                        If txt_Common_birthday_1.Text = "" Then
                            For i As Integer = 0 To 1
                                frm_cust.mInitYearIndex(i) = -1
                                frm_cust.mInitMonthIndex(i) = -1
                                frm_cust.mInitDayIndex(i) = -1
                                frm_cust.mInitDateConditionIndex(i) = -1
                            Next
                        Else
                            For i As Integer = 0 To 1

                                ' Dialog array slot i reads the hidden controls suffixed i+1. For
                                ' example, slot 0 is seeded from cmb_year_1 and slot 1 from
                                ' cmb_year_2, so reopening the dialog shows the last range.
                                frm_cust.mInitYearIndex(i) = CType(grp_customer.Controls("cmb_year_" & CStr(i + 1)), ComboBox).SelectedIndex
                                frm_cust.mInitMonthIndex(i) = CType(grp_customer.Controls("cmb_month_" & CStr(i + 1)), ComboBox).SelectedIndex
                                frm_cust.mInitDayIndex(i) = CType(grp_customer.Controls("cmb_day_" & CStr(i + 1)), ComboBox).SelectedIndex

                                frm_cust.mInitDateConditionIndex(i) = CType(grp_customer.Controls("cmb_condition" & CStr(i + 1)), ComboBox).SelectedIndex
                            Next
                        End If

                    Case 15 '受注金額
                        frm_cust.mDataKbn = 1
                        frm_cust.mItemName = "受注金額累計"

                        grp_customer.Controls("btn_common_" & itemNumber).Text = "金額指定"

                        ' Money works the same way as dates: an empty summary means a blank amount
                        ' and no condition for both range ends.
                        If txt_Common_order_money_1.Text = "" Then
                            For i As Integer = 0 To 1
                                frm_cust.mInitOrderMoney(i) = ""
                                frm_cust.mInitMoneyConditionIndex(i) = -1
                            Next

                        Else

                            For i As Integer = 0 To 1

                                ' Amounts are passed as raw text from the hidden txt_order_money_
                                ' boxes, unparsed, so whatever was last copied back is shown
                                ' again.
                                frm_cust.mInitOrderMoney(i) = grp_customer.Controls("txt_order_money_" & CStr(i + 1)).Text

                                frm_cust.mInitMoneyConditionIndex(i) = CType(grp_customer.Controls("cmb_condition" & CStr(i + 1)), ComboBox).SelectedIndex
                            Next
                        End If

                End Select
                ' Only OK writes anything back; Cancel leaves the hidden controls and the summary
                ' text as they were, so the previous range still applies.
                If frm_cust.ShowDialog() = Windows.Forms.DialogResult.OK Then
                    Select Case cmb_Common1.SelectedIndex
                        Case 9   '生年月日

                            ' The data-kind argument matches the dialog's mDataKbn: 0 here for
                            ' dates, 1 in the money branch.
                            Call SetHiddenCombo(grp_customer, 0, "cmb_Condition", 0)

                            '日付範囲設定
                            txt_Common_birthday_1.Text = DispDateRange(frm_cust.mCondition, frm_cust.mItem1, frm_cust.mItem2, frm_cust.mItem3)

                            '日付設定
                            For i As Integer = 1 To 2
                                ' Both range ends are copied as selected indexes from the dialog's
                                ' pnl_Date combos into the same-named hidden combos in
                                ' grp_customer. This keeps the form's state and the summary text
                                ' in step for the next reopen.
                                CType(grp_customer.Controls("cmb_year_" & CStr(i)), ComboBox).SelectedIndex = CType(frm_cust.pnl_Date.Controls("cmb_year_" & CStr(i)), ComboBox).SelectedIndex
                                CType(grp_customer.Controls("cmb_month_" & CStr(i)), ComboBox).SelectedIndex = CType(frm_cust.pnl_Date.Controls("cmb_month_" & CStr(i)), ComboBox).SelectedIndex
                                CType(grp_customer.Controls("cmb_day_" & CStr(i)), ComboBox).SelectedIndex = CType(frm_cust.pnl_Date.Controls("cmb_day_" & CStr(i)), ComboBox).SelectedIndex

                                CType(grp_customer.Controls("cmb_condition" & CStr(i)), ComboBox).SelectedIndex = CType(frm_cust.pnl_Date.Controls("cmb_Date_Condition" & CStr(i)), ComboBox).SelectedIndex
                            Next


                        Case 15  '受注金額
                            Call SetHiddenCombo(grp_customer, 1, "cmb_Condition", 0)

                            ' The visible summary is built from the dialog's condition and first
                            ' item only. The per-end amounts and conditions are kept in the hidden
                            ' controls copied below.
                            txt_Common_order_money_1.Text = DispMoneyRange(frm_cust.mCondition, frm_cust.mItem1)

                            For i As Integer = 1 To 2
                                grp_customer.Controls("txt_order_money_" & CStr(i)).Text = frm_cust.pnl_Money.Controls("txt_order_money_" & CStr(i)).Text

                                CType(grp_customer.Controls("cmb_condition" & CStr(i)), ComboBox).SelectedIndex = CType(frm_cust.pnl_Money.Controls("cmb_Money_Condition" & CStr(i)), ComboBox).SelectedIndex
                            Next
                    End Select
                End If
            End If
            ' Dispose is outside Finally, so it runs only on the normal path; an exception goes to
            ' the Catch, which ends the application anyway.
            frm_cust.Dispose()
            '↑↑2014/08/07 ADD END
        Catch ex As Exception

            ' The message and stack trace are written to the error log before the user sees the
            ' dialog.
            Dim clsLog As New clsLog
            clsLog.outErrLog(ex.Message + vbCrLf + ex.StackTrace)
            ' After error code 90001 is shown, End stops the whole application instead of
            ' returning to the caller.
            ErrMsgDialog_2(getErrMsg("90001", ex))
            End
        End Try

    End Sub
    '↑↑2014/12/10 ADD END
    ''' <summary>
    ''' ペット情報の条件を設定する関数
    ''' </summary>
    ''' <param name="itemNumber">項目番号</param>
    ''' <param name="selectindex">選択番号</param>
    ''' <param name="conditionindex">条件番号</param>
    ''' <returns>ペット情報条件</returns>
    Private Function setPetCond(ByVal itemNumber As Integer, ByVal selectindex As Integer, ByVal conditionindex As String, ByRef inputValue As String, ByRef searchSQL As String) As String

        Try
            ' cond is never assigned after this, so the function always returns an empty string;
            ' callers get the clause through searchSQL and the typed text through inputValue.
            Dim cond As String = ""

            ' Row 2 is a pet-existence check rather than a text match. Condition 0 keeps customers
            ' with at least one TBL_CUSTOMER_PET row, and 1 keeps customers with none. Here
            ' inputValue is left untouched.
            If itemNumber = 2 Then
                ' conditionindex arrives as a string and goes through CDbl on each comparison.
                ' Non-numeric text throws and reaches the Catch, while a number outside 0 to 7
                ' matches no branch and leaves searchSQL as it was.
                If CDbl(conditionindex) = 0 Then
                    searchSQL = " AND (SELECT COUNT(*) FROM TBL_CUSTOMER_PET A WHERE A.CUSTOMER_CD = CUS.CUSTOMER_CD) <> 0 "
                ElseIf CDbl(conditionindex) = 1 Then
                    searchSQL = " AND (SELECT COUNT(*) FROM TBL_CUSTOMER_PET A WHERE A.CUSTOMER_CD = CUS.CUSTOMER_CD) = 0 "
                End If
            Else
                ' For other rows, selectindex picks the column: 0 is pet.KIND, 1 is pet.MEMO. Any
                ' other value assigns neither output.
                If selectindex = 0 Then
                    ' The row number picks the textbox, so row 1 reads txt_pet_kind_1. The text is
                    ' handed back through inputValue as well as used in the clause.
                    inputValue = grp_pet.Controls("txt_pet_kind_" & itemNumber).Text

                    ' The operator indexes follow the eight-item operator list set up in
                    ' setCustomerItems: 0/1 contains, 2/3 equals, 4/5 starts with, 6/7 ends with,
                    ' each pair being positive then negated.
                    If CDbl(conditionindex) = 0 Then
                        ' ESCAPE '#' makes '#' the pattern's escape character, which the
                        ' LIKE-escaped text relies on. The % placed on both sides makes this a
                        ' contains match.
                        searchSQL = " AND pet.KIND LIKE '%" & escapeStrForLikeSearch(inputValue) & "%' ESCAPE '#'"
                    ElseIf CDbl(conditionindex) = 1 Then
                        searchSQL = " AND pet.KIND NOT LIKE '%" & escapeStrForLikeSearch(inputValue) & "%' ESCAPE '#'"
                    ElseIf CDbl(conditionindex) = 2 Then
                        ' Exact comparisons use escapeStr and no ESCAPE clause, because no pattern
                        ' is involved and % or _ are meant literally.
                        searchSQL = " AND pet.KIND = '" & escapeStr(inputValue) & "'"
                    ElseIf CDbl(conditionindex) = 3 Then
                        searchSQL = " AND pet.KIND <> '" & escapeStr(inputValue) & "'"
                    ElseIf CDbl(conditionindex) = 4 Then
                        ' Only a trailing % is added, so for text X the pattern is 'X%', a
                        ' starts-with match; index 6 instead gives '%X', an ends-with match.
                        searchSQL = " AND pet.KIND LIKE '" & escapeStrForLikeSearch(inputValue) & "%' ESCAPE '#'"
                    ElseIf CDbl(conditionindex) = 5 Then
                        searchSQL = " AND pet.KIND NOT LIKE '" & escapeStrForLikeSearch(inputValue) & "%' ESCAPE '#'"
                    ElseIf CDbl(conditionindex) = 6 Then
                        searchSQL = " AND pet.KIND LIKE '%" & escapeStrForLikeSearch(inputValue) & "' ESCAPE '#'"
                    ElseIf CDbl(conditionindex) = 7 Then
                        searchSQL = " AND pet.KIND NOT LIKE '%" & escapeStrForLikeSearch(inputValue) & "' ESCAPE '#'"
                    End If

                ElseIf selectindex = 1 Then

                    ' The memo column uses the same eight operator indexes, read from the row's
                    ' txt_pet_memo_ textbox.
                    inputValue = grp_pet.Controls("txt_pet_memo_" & itemNumber).Text

                    If CDbl(conditionindex) = 0 Then
                        searchSQL = " AND pet.MEMO LIKE '%" & escapeStrForLikeSearch(inputValue) & "%' ESCAPE '#'"
                    ElseIf CDbl(conditionindex) = 1 Then
                        searchSQL = " AND pet.MEMO NOT LIKE '%" & escapeStrForLikeSearch(inputValue) & "%' ESCAPE '#'"
                    ElseIf CDbl(conditionindex) = 2 Then
                        searchSQL = " AND pet.MEMO = '" & escapeStr(inputValue) & "'"
                    ElseIf CDbl(conditionindex) = 3 Then
                        searchSQL = " AND pet.MEMO <> '" & escapeStr(inputValue) & "'"
                    ElseIf CDbl(conditionindex) = 4 Then
                        searchSQL = " AND pet.MEMO LIKE '" & escapeStrForLikeSearch(inputValue) & "%' ESCAPE '#'"
                    ElseIf CDbl(conditionindex) = 5 Then
                        searchSQL = " AND pet.MEMO NOT LIKE '" & escapeStrForLikeSearch(inputValue) & "%' ESCAPE '#'"
                    ElseIf CDbl(conditionindex) = 6 Then
                        searchSQL = " AND pet.MEMO LIKE '%" & escapeStrForLikeSearch(inputValue) & "' ESCAPE '#'"
                    ElseIf CDbl(conditionindex) = 7 Then
                        searchSQL = " AND pet.MEMO NOT LIKE '%" & escapeStrForLikeSearch(inputValue) & "' ESCAPE '#'"
                    End If
                End If
            End If

            ' Reached after any branch, including ones that set nothing, so a caller cannot tell
            ' from the return value whether searchSQL was written.
            Return cond
        Catch ex As Exception
            ' The Catch logs and then ends the application, like the one in setCustomerItems, so
            ' the function never returns after a failed CDbl or a missing control.
            Dim clsLog As New clsLog
            clsLog.outErrLog(ex.Message + vbCrLf + ex.StackTrace)
            ErrMsgDialog_2(getErrMsg("90001", ex))
            End
        End Try

    End Function

End Class
