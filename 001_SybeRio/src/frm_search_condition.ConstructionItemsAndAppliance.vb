' Sets up and validates the construction and appliance rows of the search-condition form. For the
' construction row, the chosen field index decides three things: which comparison operators are
' offered, which input control is placed and shown, and whether frm_search_condition_range opens
' as a modal dialog. That dialog is used for amount and date fields, and its result is written
' both to the visible display box and to hidden controls numbered 51 and 52, which seed the dialog
' the next time it opens. checkConstruction reads the same per-field controls and reports any that
' are empty. The appliance code enables its controls from a checkbox and appends the condition's
' display line and SQL fragment to the form's accumulated text, skipping duplicates. Every method
' with a Try block logs the exception, shows error 90001 and then stops the application with End.
Option Strict Off
Option Explicit On

Partial Public Class frm_search_condition
    Inherits System.Windows.Forms.Form

    '**********************************************************
    '機能：工事情報選択時の各項目設定
    '      項目の表示設定と項目名設定、項目の内容設定を行う
    '引数：itemNumber - 項目番号（初期値：１、最大値：５)
    '      selectindex - 選択されているコンボボックスインデックス
    '**********************************************************
    Private Sub setConstructionitems(ByVal itemNumber As Integer, ByVal selectindex As Integer)

        ' Comparison-operator combo for this row, found by name. Its list is rebuilt on every
        ' call, so any operator the user picked earlier is replaced by the first item of the new
        ' list.
        Dim construction_condition As ComboBox
        ' Vertical offset in pixels for the row: 0, 20, 40 or 60 for rows 1 to 4. It is added to a
        ' base Y of 16 for input controls and 14 for the range button.
        Dim itemBase As Integer
        Dim pos As Point
        ' Holds the range dialog's result; only OK copies values back to this form.
        Dim ret As DialogResult
        ' Created on every call, even for fields that never show the dialog, and released in the
        ' Finally block.
        Dim objFormRange As frm_search_condition_range

        '設定値を初期化
        Dim iIndex1 As Integer

        ' If a name passed to Controls matches no control, the lookup returns Nothing and the next
        ' member access throws, so such a failure reaches the Catch below, which ends the program.
        Try
            '失注　は処理から除外
            If itemNumber > 1 Then Exit Sub

            ' Point is a structure, so each assignment to Location copies it; the same variable
            ' can then be changed for the button without moving the input control already placed.
            pos = New Point()

            '項目番号によりベース加算値を設定
            If itemNumber = 1 Then itemBase = 0
            ' The guard above exits for any itemNumber over 1, so only the row 1 offset takes
            ' effect. For row 1 the input lands at (126, 16) and the button at (335, 14).
            If itemNumber = 2 Then itemBase = 20
            If itemNumber = 3 Then itemBase = 40
            If itemNumber = 4 Then itemBase = 60

            '各比較栏を初期化
            construction_condition = grp_construction.Controls("cmb_construction_Condition" & CStr(itemNumber))
            ' Clearing first stops operators from piling up across repeated selections. Each
            ' branch below then sets SelectedIndex to 0 so the first operator is the default. For
            ' a selectindex outside 0 to 9 the list stays empty.
            construction_condition.Items.Clear()

            ' Text-like fields (0 name, 5 estimator, 6 sales staff, 7 reception staff) get eight
            ' string-match operators. 4 and 9 get equal and not equal, the date fields 3 and 8 get
            ' equal, not equal, before and after, and the amount fields 1 and 2 get at-least,
            ' at-most, equal and not equal.
            If selectindex = 0 Or _
               selectindex = 5 Or _
               selectindex = 6 Or _
               selectindex = 7 Then
                '工事名・見積担当者・営業担当者・受付担当者
                '比較方法に"でない"が加わる
                construction_condition.Items.Add("を含む")
                construction_condition.Items.Add("を含まない")
                construction_condition.Items.Add("に等しい")
                construction_condition.Items.Add("に等しくない")
                construction_condition.Items.Add("で始まる")
                construction_condition.Items.Add("で始まらない")
                construction_condition.Items.Add("で終わる")
                construction_condition.Items.Add("で終わらない")
                construction_condition.SelectedIndex = 0

            ElseIf selectindex = 4 Or _
                   selectindex = 9 Then
                'ステータス・工事形態
                '比較方法は"に等しい"　"に等しくない"のみ
                construction_condition.Items.Add("に等しい")
                construction_condition.Items.Add("に等しくない")
                construction_condition.SelectedIndex = 0

            ElseIf selectindex = 3 Or _
                selectindex = 8 Then
                '受注日・引渡完了日
                '"に等しい","に等しくない","より前","より後"
                construction_condition.Items.Add("に等しい")
                construction_condition.Items.Add("に等しくない")
                construction_condition.Items.Add("より前")
                construction_condition.Items.Add("より後")
                construction_condition.SelectedIndex = 0
            ElseIf selectindex = 1 Or _
                selectindex = 2 Then
                '見積金額・受注金額
                '"以上","以下","に等しい","に等しくない"
                construction_condition.Items.Add("以上")
                construction_condition.Items.Add("以下")
                construction_condition.Items.Add("に等しい")
                construction_condition.Items.Add("に等しくない")
                construction_condition.SelectedIndex = 0
            End If

            ' Controls lookup by name ignores case, so this finds the same combo as
            ' construction_condition despite the different capitals. It is shown for every field
            ' here, but the amount and date branches hide it again because their comparison is
            ' chosen inside the range dialog.
            grp_construction.Controls("cmb_Construction_Condition" & CStr(itemNumber)).Visible = True

            'frm_search_condition_range.vbのインスタンス生成
            objFormRange = New frm_search_condition_range()

            '画面項目を一度非表示にする
            setConstructionItemVisible(itemNumber, False)

            ' Each branch places one input control at X 126, clears its text so no earlier value
            ' carries over, and makes it visible. Fields 0, 4, 5, 6, 7 and 9 use one control; 1,
            ' 2, 3 and 8 also get the range button.
            If selectindex = 0 Then
                '工事名選択の場合
                pos.X = 126
                pos.Y = 16 + itemBase
                grp_construction.Controls("txt_construction_name_" & CStr(itemNumber)).Location = pos
                grp_construction.Controls("txt_construction_name_" & CStr(itemNumber)).Text = ""
                grp_construction.Controls("txt_construction_name_" & CStr(itemNumber)).Visible = True

            ElseIf selectindex = 1 Then
                '見積金額の場合
                '見積金額を表示→金額選択ボタンを表示
                pos.X = 126
                pos.Y = 16 + itemBase
                grp_construction.Controls("txt_Construction_order_money_" & CStr(itemNumber)).Location = pos
                grp_construction.Controls("txt_Construction_order_money_" & CStr(itemNumber)).Text = ""
                grp_construction.Controls("txt_Construction_order_money_" & CStr(itemNumber)).Visible = True
                ' The button goes at X 335 and Y 14 + itemBase, two pixels above the text box.
                pos.X = 335
                pos.Y = 14 + itemBase
                grp_construction.Controls("btn_Construction_" & CStr(itemNumber)).Location = pos
                grp_construction.Controls("btn_Construction_" & CStr(itemNumber)).Visible = True

                '比較方法を非表示にする
                grp_construction.Controls("cmb_Construction_Condition" & CStr(itemNumber)).Visible = False

            ElseIf selectindex = 2 Then
                '受注金額の場合
                '受注金額を表示→金額選択ボタンを表示
                pos.X = 126
                pos.Y = 16 + itemBase
                ' Estimate and order amounts share this text box and button; the dialog setup
                ' below tells them apart through cmb_construction1.
                grp_construction.Controls("txt_Construction_order_money_" & CStr(itemNumber)).Location = pos
                grp_construction.Controls("txt_Construction_order_money_" & CStr(itemNumber)).Text = ""
                grp_construction.Controls("txt_Construction_order_money_" & CStr(itemNumber)).Visible = True
                pos.X = 335
                pos.Y = 14 + itemBase
                grp_construction.Controls("btn_Construction_" & CStr(itemNumber)).Location = pos
                grp_construction.Controls("btn_Construction_" & CStr(itemNumber)).Visible = True

                '比較方法を非表示にする
                grp_construction.Controls("cmb_Construction_Condition" & CStr(itemNumber)).Visible = False

            ElseIf selectindex = 3 Then
                '受注日の場合
                '日付部分を表示→日付指定ボタンを表示
                pos.X = 126
                pos.Y = 16 + itemBase
                ' Order date (3) and handover completion date (8) share txt_Construction_birthday_
                ' and the same button.
                grp_construction.Controls("txt_Construction_birthday_" & CStr(itemNumber)).Location = pos
                grp_construction.Controls("txt_Construction_birthday_" & CStr(itemNumber)).Text = ""
                grp_construction.Controls("txt_Construction_birthday_" & CStr(itemNumber)).Visible = True
                pos.X = 335
                pos.Y = 14 + itemBase
                grp_construction.Controls("btn_Construction_" & CStr(itemNumber)).Location = pos
                grp_construction.Controls("btn_Construction_" & CStr(itemNumber)).Visible = True

                '比較方法を非表示にする
                grp_construction.Controls("cmb_Construction_Condition" & CStr(itemNumber)).Visible = False

            ElseIf selectindex = 4 Then
                'ステータスの場合
                pos.X = 126
                pos.Y = 16 + itemBase
                grp_construction.Controls("cmb_status_" & CStr(itemNumber)).Location = pos
                grp_construction.Controls("cmb_status_" & CStr(itemNumber)).Text = ""
                grp_construction.Controls("cmb_status_" & CStr(itemNumber)).Visible = True

            ElseIf selectindex = 5 Then
                '見積担当者の場合
                pos.X = 126
                pos.Y = 16 + itemBase
                grp_construction.Controls("cmb_estimator_" & CStr(itemNumber)).Location = pos
                grp_construction.Controls("cmb_estimator_" & CStr(itemNumber)).Text = ""
                grp_construction.Controls("cmb_estimator_" & CStr(itemNumber)).Visible = True

            ElseIf selectindex = 6 Then
                '営業担当者の場合
                pos.X = 126
                pos.Y = 16 + itemBase
                grp_construction.Controls("cmb_eigyo_tanto_" & CStr(itemNumber)).Location = pos
                grp_construction.Controls("cmb_eigyo_tanto_" & CStr(itemNumber)).Text = ""
                grp_construction.Controls("cmb_eigyo_tanto_" & CStr(itemNumber)).Visible = True

            ElseIf selectindex = 7 Then
                '受付担当者の場合
                pos.X = 126
                pos.Y = 16 + itemBase
                grp_construction.Controls("cmb_uke_tanto_" & CStr(itemNumber)).Location = pos
                grp_construction.Controls("cmb_uke_tanto_" & CStr(itemNumber)).Text = ""
                grp_construction.Controls("cmb_uke_tanto_" & CStr(itemNumber)).Visible = True

            ElseIf selectindex = 8 Then
                '引渡完了日の場合
                '日付部分を表示→日付指定ボタンを表示
                pos.X = 126
                pos.Y = 16 + itemBase
                grp_construction.Controls("txt_Construction_birthday_" & CStr(itemNumber)).Location = pos
                grp_construction.Controls("txt_Construction_birthday_" & CStr(itemNumber)).Text = ""
                grp_construction.Controls("txt_Construction_birthday_" & CStr(itemNumber)).Visible = True
                pos.X = 335
                pos.Y = 14 + itemBase
                grp_construction.Controls("btn_Construction_" & CStr(itemNumber)).Location = pos
                grp_construction.Controls("btn_Construction_" & CStr(itemNumber)).Visible = True

                '比較方法を非表示にする
                grp_construction.Controls("cmb_Construction_Condition" & CStr(itemNumber)).Visible = False

            ElseIf selectindex = 9 Then
                '工事形態の場合
                pos.X = 126
                pos.Y = 16 + itemBase
                grp_construction.Controls("cmb_construction_form_" & CStr(itemNumber)).Location = pos
                grp_construction.Controls("cmb_construction_form_" & CStr(itemNumber)).Text = ""
                grp_construction.Controls("cmb_construction_form_" & CStr(itemNumber)).Visible = True

            End If

            ' Only amount and date fields open the range dialog, and it opens straight away on
            ' selection. The user is therefore prompted for a range every time such a field is
            ' chosen.
            If selectindex = 1 Or _
               selectindex = 2 Or _
               selectindex = 3 Or _
               selectindex = 8 Then

                ' The case is taken from cmb_construction1.SelectedIndex minus 1, not from
                ' selectindex, so this block expects the two to match. For example, SelectedIndex
                ' 2 gives 1, the amount case, and SelectedIndex 8 gives 7, the date case. A value
                ' matching neither case shows the dialog without the setup below.
                Select Case cmb_construction1.SelectedIndex - 1

                    ' mDataKbn 1 marks an amount range; the date case below sets 0.
                    Case 0, 1
                        '○0=見積金額　1=受注金額
                        'データ区分
                        objFormRange.mDataKbn = 1
                        '項目名
                        If Me.cmb_construction1.SelectedIndex = 1 Then
                            ' SelectedIndex 1 is the estimate amount; the only other index
                            ' reaching this case, 2, is the order amount.
                            objFormRange.mItemName = "見積金額"
                        Else
                            objFormRange.mItemName = "受注金額"
                        End If
                        '金額指定ボタン
                        grp_construction.Controls("btn_Construction_" & CStr(itemNumber)).Text = "金額指定"

                        '2009/5/19 Add start frm_search_condition_rangeのInitlializeプロパティ
                        If txt_Construction_order_money_1.Text = "" Then
                            ' Whether to prefill is decided by txt_Construction_order_money_1
                            ' whatever itemNumber is. An empty box means no earlier range, so the
                            ' dialog gets blank amounts and -1, which is no selection for a
                            ' ComboBox.
                            For iIndex1 = 0 To 1
                                objFormRange.mInitOrderMoney(iIndex1) = ""
                                objFormRange.mInitMoneyConditionIndex(iIndex1) = -1
                            Next
                        Else
                            ' Otherwise the previous range kept in the hidden txt_order_money_ and
                            ' cmb_condition controls is handed back. Index 0 maps to 51 and 1 to
                            ' 52, the same pairing the write-back after OK uses, where 1 maps to
                            ' 51 and 2 to 52.
                            For iIndex1 = 0 To 1
                                '金額TextBox
                                objFormRange.mInitOrderMoney(iIndex1) = grp_construction.Controls("txt_order_money_" & CStr(iIndex1 + 51)).Text
                                '金額比較ComboBox
                                objFormRange.mInitMoneyConditionIndex(iIndex1) = CType(grp_construction.Controls("cmb_condition" & CStr(iIndex1 + 51)), ComboBox).SelectedIndex
                            Next
                        End If
                        '2009/5/19 Add End------------------------------------------------------------------

                    Case 2, 7

                        '○　2=受注日　7=引渡完了日
                        'データ区分
                        objFormRange.mDataKbn = 0
                        '項目名
                        If Me.cmb_construction1.SelectedIndex = 3 Then
                            ' SelectedIndex 3 is the order date; the other index reaching this
                            ' case, 8, is the handover completion date.
                            objFormRange.mItemName = "受注日"
                        Else
                            objFormRange.mItemName = "引渡完了日"
                        End If
                        '日付指定ボタン
                        grp_construction.Controls("btn_Construction_" & CStr(itemNumber)).Text = "日付指定"
                        '2009/5/19 Add start frm_search_condition_rangeのInitlializeプロパティ
                        If txt_Construction_birthday_1.Text = "" Then
                            ' Same blank-start rule for dates, keyed on
                            ' txt_Construction_birthday_1; year, month, day and condition all
                            ' start at -1.
                            For iIndex1 = 0 To 1
                                objFormRange.mInitYearIndex(iIndex1) = -1
                                objFormRange.mInitMonthIndex(iIndex1) = -1
                                objFormRange.mInitDayIndex(iIndex1) = -1
                                objFormRange.mInitDateConditionIndex(iIndex1) = -1
                            Next
                        Else
                            ' Restores the earlier date range from the hidden year, month, day and
                            ' condition combos 51 and 52. The cmb_condition 51 and 52 combos are
                            ' shared by the amount and date ranges, so whichever range was stored
                            ' last is what gets read.
                            For iIndex1 = 0 To 1
                                '年ComboBox
                                objFormRange.mInitYearIndex(iIndex1) = CType(grp_construction.Controls("cmb_year_" & CStr(iIndex1 + 51)), ComboBox).SelectedIndex
                                '月ComboBox
                                objFormRange.mInitMonthIndex(iIndex1) = CType(grp_construction.Controls("cmb_month_" & CStr(iIndex1 + 51)), ComboBox).SelectedIndex
                                '日ComboBox
                                objFormRange.mInitDayIndex(iIndex1) = CType(grp_construction.Controls("cmb_day_" & CStr(iIndex1 + 51)), ComboBox).SelectedIndex
                                '比較条件
                                objFormRange.mInitDateConditionIndex(iIndex1) = CType(grp_construction.Controls("cmb_condition" & CStr(iIndex1 + 51)), ComboBox).SelectedIndex
                            Next
                        End If
                        '2009/5/19 Add End------------------------------------------------------------------

                End Select

                'Rangeフォームを表示
                ret = objFormRange.ShowDialog()

                ' The display box was cleared above, so a non-OK result leaves it empty and leaves
                ' the hidden 51 and 52 controls as they were.
                If ret = Windows.Forms.DialogResult.OK Then
                    '金額指定、日付指定されている場合

                    '選択された数値をメインフォームに転送
                    Select Case cmb_construction1.SelectedIndex - 1
                        ' SetHiddenCombo is called with 1 here and 0 in the date case, the same
                        ' values given to mDataKbn. The display text comes from DispMoneyRange
                        ' using the dialog's mCondition and mItem1.
                        Case 0, 1
                            '○0=見積金額　1=受注金額

                            '金額指定の場合
                            '不要となった比較コンボボックスを削除する（５行目から５０行目まで）
                            Call SetHiddenCombo(grp_construction, 1, "cmb_Condition", 50)

                            '2009/5/12 Add Start 事前設定したデータをセット
                            '金額表示TextBoxに表示する
                            grp_construction.Controls("txt_Construction_order_money_" & CStr(itemNumber)).Text = DispMoneyRange(objFormRange.mCondition,
                                                                                                                                objFormRange.mItem1)
                            '元に戻す処理
                            For iIndex1 = 1 To 2
                                ' Copies the dialog's two amount boxes and condition combos into
                                ' hidden controls 51 and 52, so the next opening can restore them
                                ' through the prefill step above.
                                grp_construction.Controls("txt_order_money_" & CStr(iIndex1 + 50)).Text = objFormRange.pnl_Money.Controls("txt_order_money_" & CStr(iIndex1)).Text
                                ' Only SelectedIndex is copied, so the dialog's condition combo
                                ' and the hidden combo must list the same items in the same order.
                                CType(grp_construction.Controls("cmb_condition" & CStr(iIndex1 + 50)), ComboBox).SelectedIndex = CType(objFormRange.pnl_Money.Controls("cmb_Money_Condition" & CStr(iIndex1)), ComboBox).SelectedIndex
                            Next
                            '2009/5/12 Add End------------------------------------------------------------------------------

                        Case 2, 7
                            '○2=受注日　７＝引渡完了日

                            '日付指定の場合
                            '不要となった比較コンボボックスを削除する（５行目から５０行目まで）
                            Call SetHiddenCombo(grp_construction, 0, "cmb_Condition", 50)

                            '2009/5/12 Mod Start 事前設定したデータをセット
                            '日付表示TextBoxに表示する
                            grp_construction.Controls("txt_Construction_birthday_" & CStr(itemNumber)).Text = DispDateRange(objFormRange.mCondition,
                                                                                                                            objFormRange.mItem1,
                                                                                                                            objFormRange.mItem2,
                                                                                                                            objFormRange.mItem3)


                            ' For dates the display text is built by DispDateRange from mCondition
                            ' and mItem1 to mItem3. Four combos per bound are then copied into the
                            ' hidden 51 and 52 controls.
                            For iIndex1 = 1 To 2

                                ' Copying by index means the hidden year, month and day combos
                                ' must hold the same lists, in the same order, as the dialog's
                                ' pnl_Date combos.
                                CType(grp_construction.Controls("cmb_year_" & CStr(iIndex1 + 50)), ComboBox).SelectedIndex = CType(objFormRange.pnl_Date.Controls("cmb_year_" & CStr(iIndex1)), ComboBox).SelectedIndex
                                CType(grp_construction.Controls("cmb_month_" & CStr(iIndex1 + 50)), ComboBox).SelectedIndex = CType(objFormRange.pnl_Date.Controls("cmb_month_" & CStr(iIndex1)), ComboBox).SelectedIndex
                                CType(grp_construction.Controls("cmb_day_" & CStr(iIndex1 + 50)), ComboBox).SelectedIndex = CType(objFormRange.pnl_Date.Controls("cmb_day_" & CStr(iIndex1)), ComboBox).SelectedIndex
                                CType(grp_construction.Controls("cmb_condition" & CStr(iIndex1 + 50)), ComboBox).SelectedIndex = CType(objFormRange.pnl_Date.Controls("cmb_Date_Condition" & CStr(iIndex1)), ComboBox).SelectedIndex

                            Next

                            '2009/5/12 Mod End------------------------------------------------------------------------------
                    End Select

                End If

            End If

        Catch ex As Exception

            ' Logs the message and stack trace and shows error 90001. End then stops the whole
            ' application at once, so a failure here is never recovered from.
            Dim objLog As New clsLog

            '***** エラーログ出力 *****
            objLog.outErrLog(ex.Message & vbCrLf & ex.StackTrace)
            'エラーメッセージの表示
            Call ErrMsgDialog_2(getErrMsg("90001", ex))               '設定に失敗しました！！

            'プログラム終了
            End

        Finally
            ' Releases the dialog on the normal exit path, including calls where it was never
            ' shown.
            If objFormRange IsNot Nothing Then objFormRange.Dispose()
        End Try

    End Sub

    '**********************************************************
    '機能：工事情報項目のチェック
    '      項目の内容チェックを行う
    '引数：itemNumber - 項目番号（初期値：１、最大値：５)
    '      selectindex - 選択されているコンボボックスインデックス
    '戻値：errMsg - エラーメッセージ
    '**********************************************************
    Private Function checkConstruction(ByVal itemNumber As Integer, ByVal selectindex As Integer) As String

        ' Collects the message text. Each message ends with vbCrLf, so results from several calls
        ' can be joined line by line.
        Dim errMsg As String

        Try

            ' An empty result means the field has input. It is also what comes back for any
            ' selectindex outside 0 to 9, since no branch checks those.
            errMsg = ""

            ' Each branch only tests whether the field's control Text is empty. Amount and date
            ' fields are read from the display boxes filled after the range dialog, so cancelling
            ' that dialog leaves them empty and produces the message. Unlike setConstructionitems
            ' there is no itemNumber guard here; a name that finds no control leads to the Catch.
            If selectindex = 0 Then
                '工事名選択の場合
                If grp_construction.Controls("txt_construction_name_" & CStr(itemNumber)).Text = "" Then
                    errMsg = errMsg & "工事名が入力されていません。" & vbCrLf
                End If

            ElseIf selectindex = 1 Then
                '見積金額の場合
                If grp_construction.Controls("txt_Construction_order_money_" & CStr(itemNumber)).Text = "" Then
                    errMsg = errMsg & "見積金額が入力されていません。" & vbCrLf
                End If

            ElseIf selectindex = 2 Then
                '受注金額の場合
                If grp_construction.Controls("txt_Construction_order_money_" & CStr(itemNumber)).Text = "" Then
                    errMsg = errMsg & "受注金額が入力されていません。" & vbCrLf
                End If

            ElseIf selectindex = 3 Then
                '受注日の場合
                If grp_construction.Controls("txt_Construction_birthday_" & CStr(itemNumber)).Text = "" Then
                    errMsg = errMsg & "受注日が正しくありません。" & vbCrLf
                End If

            ElseIf selectindex = 4 Then
                'ステータスの場合
                If grp_construction.Controls("cmb_status_" & CStr(itemNumber)).Text = "" Then
                    errMsg = errMsg & "ステータスが入力されていません。" & vbCrLf
                End If

            ElseIf selectindex = 5 Then
                '見積担当者の場合
                If grp_construction.Controls("cmb_estimator_" & CStr(itemNumber)).Text = "" Then
                    errMsg = errMsg & "見積担当者が入力されていません。" & vbCrLf
                End If

            ElseIf selectindex = 6 Then
                '営業担当者の場合
                If grp_construction.Controls("cmb_eigyo_tanto_" & CStr(itemNumber)).Text = "" Then
                    errMsg = errMsg & "営業担当者が入力されていません。" & vbCrLf
                End If

            ElseIf selectindex = 7 Then
                '受付担当者の場合
                If grp_construction.Controls("cmb_uke_tanto_" & CStr(itemNumber)).Text = "" Then
                    errMsg = errMsg & "受付担当者が入力されていません。" & vbCrLf
                End If

            ElseIf selectindex = 8 Then
                '引渡完了日の場合
                If grp_construction.Controls("txt_Construction_birthday_" & CStr(itemNumber)).Text = "" Then
                    errMsg = errMsg & "引渡完了日が正しくありません。" & vbCrLf
                End If

            ElseIf selectindex = 9 Then
                '工事形態の場合
                If grp_construction.Controls("cmb_construction_form_" & CStr(itemNumber)).Text = "" Then
                    errMsg = errMsg & "工事形態が入力されていません。" & vbCrLf
                End If

            End If

            ' The return value is assigned only on this path; the Catch ends the program, so no
            ' caller sees an unassigned result.
            checkConstruction = errMsg

        Catch ex As Exception

            ' Same handling as the other methods: log, show error 90001, then End.
            Dim objLog As New clsLog

            '***** エラーログ出力 *****
            objLog.outErrLog(ex.Message & vbCrLf & ex.StackTrace)
            'エラーメッセージの表示
            Call ErrMsgDialog_2(getErrMsg("90001", ex))               '設定に失敗しました！！

            'プログラム終了
            End

        End Try

    End Function

    '10/03/11 Add Start マーケティング情報機能追加による処理追加
    '**********************************************************
    '機能：器具条件指定のチェックボックスを変更する
    '引数：
    '     sender -　イベント発生元情報
    '     e      - イベント
    '戻値：
    '**********************************************************
    Private Sub chk_appliance1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chk_appliance1.CheckedChanged

        ' The checkbox drives Enabled for the appliance name and condition combos, and for the
        ' five detail controls through setApplianceItemEnable. Unchecking disables the whole row
        ' but does not clear its values.
        Me.cmb_appliance1.Enabled = Me.chk_appliance1.Checked                                      '器具名コンボボックス
        Me.cmb_appliance_Condition1.Enabled = Me.chk_appliance1.Checked                            '比較条件コンボボックス
        '項目の表示を有効にする
        setApplianceItemEnable(1, Me.chk_appliance1.Checked)

    End Sub

    '***********************************************************************
    '機能：「器具名　選択時の各項目設定」
    '      器具名選択時の各項目設定処理の呼び出し
    '引数：sender-イベント発生元情報
    '      e-イベント
    '***********************************************************************
    Private Sub cmb_appliance1_SelectionChangeCommitted(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmb_appliance1.SelectionChangeCommitted

        ' SelectionChangeCommitted fires only when the user changes the selection, not when
        ' SelectedIndex is set in code, so resetting the combo in code does not re-run
        ' setApplianceitems.
        setApplianceitems(1, Me.cmb_appliance1.SelectedIndex)

    End Sub

    '**********************************************************
    '機能：実績情報項目の表示・非表示を行う
    '引数：itemNumber - 項目番号（初期値：１、最大値：１)
    '      value - 表示(true) 非表示(false)
    '**********************************************************
    Private Sub setApplianceItemVisible(ByVal itemNumber As Integer, ByVal value As Boolean)
        ' Only appliance row 1 is handled; any larger itemNumber returns without touching
        ' controls.
        Try
            'ここでは処理を行わない
            If itemNumber > 1 Then Exit Sub

            ' All five detail controls are toggled together. Each must exist in grp_appliance
            ' under exactly this name plus the row number, or the lookup fails and the Catch ends
            ' the program.
            grp_appliance.Controls("txt_appliance_construction_name_" & CStr(itemNumber)).Visible = value
            grp_appliance.Controls("cmb_appliance_part_" & CStr(itemNumber)).Visible = value
            grp_appliance.Controls("cmb_appliance_maker_" & CStr(itemNumber)).Visible = value
            grp_appliance.Controls("cmb_appliance_appliance_" & CStr(itemNumber)).Visible = value
            grp_appliance.Controls("txt_appliance_article_num_" & CStr(itemNumber)).Visible = value

        Catch ex As Exception
            ' Logs and shows error 90001, then End stops the application.
            Dim objLog As New clsLog

            '***** エラーログ出力 *****
            objLog.outErrLog(ex.Message & vbCrLf & ex.StackTrace)

            Call ErrMsgDialog_2(getErrMsg("90001", ex))

            '終了
            End

        End Try
    End Sub

    '**********************************************************
    '機能：実績情報項目の有効・無効を行う
    '引数：itemNumber - 項目番号（初期値：１、最大値：５)
    '      value - 有効(Enabled = true) 
    '            - 無効(Enabled = false)
    '**********************************************************
    Private Sub setApplianceItemEnable(ByVal itemNumber As Integer, ByVal value As Boolean)
        ' Same row-1-only guard as setApplianceItemVisible.
        Try
            '失注　は処理から除外
            If itemNumber > 1 Then Exit Sub

            ' Sets Enabled on the same five controls that setApplianceItemVisible toggles, so the
            ' two methods must keep their name lists in step.
            grp_appliance.Controls("txt_appliance_construction_name_" & CStr(itemNumber)).Enabled = value
            grp_appliance.Controls("cmb_appliance_part_" & CStr(itemNumber)).Enabled = value
            grp_appliance.Controls("cmb_appliance_maker_" & CStr(itemNumber)).Enabled = value
            grp_appliance.Controls("cmb_appliance_appliance_" & CStr(itemNumber)).Enabled = value
            grp_appliance.Controls("txt_appliance_article_num_" & CStr(itemNumber)).Enabled = value

        Catch ex As Exception
            ' Logs and shows error 90001, then End stops the application.
            Dim objLog As New clsLog

            '***** エラーログ出力 *****
            objLog.outErrLog(ex.Message & vbCrLf & ex.StackTrace)

            Call ErrMsgDialog_2(getErrMsg("90001", ex))

            '終了
            End

        End Try
    End Sub

    '**********************************************************
    '機能：器具条件を設定
    '引数：
    '戻値：
    '**********************************************************
    Private Sub setApplianceCondition()

        ' Starts empty and is passed to setApplianceCond; what it holds afterwards is placed
        ' between the appliance name and the condition text in the display line.
        Dim firstCond As String
        ' Starts empty and is passed to setApplianceCond; what it holds afterwards is appended to
        ' txt_searchSQL as one line.
        Dim searchSql As String
        ' Display line in the form "器具情報：【name】" followed by firstCond, the condition text and a
        ' line break. It is used both for showing the condition and for detecting duplicates.
        Dim disp_searchSQL As String

        Try
            ' Resetting all three keeps values from an earlier call out of a new line. Nothing is
            ' appended when the checkbox is unchecked.
            firstCond = ""
            searchSql = ""
            disp_searchSQL = ""

            '器具情報のチェックボックス判定
            If chk_appliance1.Checked = True Then
                '器具条件設定
                Call setApplianceCond(1, _
                                    Me.cmb_appliance1.SelectedIndex, _
                                    Me.cmb_appliance_Condition1.SelectedIndex(), _
                                    firstCond, _
                                    searchSql)

                'SQL文字列に追加
                disp_searchSQL = "器具情報：【" & Me.cmb_appliance1.Text & "】" & firstCond & Me.cmb_appliance_Condition1.Text & vbCrLf

                'すでに追加されているかチェック
                If InStr(Me.txt_SearchCondition.Text, disp_searchSQL) = 0 Then
                    ' InStr returns 0 only when the exact display line is not already in
                    ' txt_SearchCondition, and only then are both boxes appended. Running this
                    ' twice with the same selections therefore adds nothing the second time, and
                    ' the display and SQL boxes gain lines together.
                    txt_SearchCondition.Text = txt_SearchCondition.Text & disp_searchSQL
                    '2010/01/23 Add Start SQL文追加の改行処理
                    Me.txt_searchSQL.Text = Me.txt_searchSQL.Text & searchSql & vbCrLf
                    '2010/01/23 Add End
                End If
            End If

        Catch ex As Exception
            ' Logs and shows error 90001, then End stops the application.
            Dim objLog As New clsLog

            '***** エラーログ出力 *****
            objLog.outErrLog(ex.Message & vbCrLf & ex.StackTrace)

            Call ErrMsgDialog_2(getErrMsg("90001", ex))

            '終了
            End
        End Try

    End Sub
    '10/03/11 Add End マーケティング情報機能追加による処理追加

End Class
