' Drives the diagnosis and pet parts of the search condition form. When the user picks a search
' item, it reloads the condition combo box and shows only the inputs for that item. It checks that
' the chosen item has a value and turns the diagnosis inputs into SQL fragments. Controls are
' looked up by name in grp_diagnosis and grp_pet with the row number appended, so these name
' patterns must match the form's controls. The order of entries loaded into each condition combo
' box is the conditionindex order the SQL builder switches on, so the two must change together.
' Every method's Catch logs the exception, shows message 90001 and stops the application with End,
' so no error reaches a caller.
Imports SybeRio.mdl_Common
Imports SybeRio.mdl_Err

Partial Public Class frm_search_condition
    Inherits System.Windows.Forms.Form

#Region "診断条件関連"
    ''' <summary>
    ''' 診断条件SQL作成
    ''' </summary>
    ''' <param name="itemNumber"></param>
    ''' <param name="selectindex"></param>
    ''' <param name="conditionindex"></param>
    ''' <param name="inputValue"></param>
    ''' <param name="searchSQL"></param>
    ''' <remarks></remarks>
    Private Function setDiagnosisCond(ByVal itemNumber As Integer, ByVal selectindex As Integer, ByVal conditionindex As String, ByRef inputValue As String, ByRef searchSQL As String) As String

        ' Writes a fragment starting with " AND " into the ByRef searchSQL and replaces the ByRef
        ' inputValue with a readable label of what was searched. selectindex picks the item (0
        ' date, 1 person, 2 diagnosis class). conditionindex is the position chosen in the
        ' condition combo that setDiagnosisitems fills. Where no Case matches, searchSQL keeps
        ' whatever the caller passed in.
        Try
            Dim result As String = ""

            Dim strYEAR As String       '年
            Dim strMonth As String      '月
            Dim strDay As String        '日
            Dim dateType As Integer     '日付検索パターン判断

            If selectindex = 0 Then
                '選択項目が日付の場合
                '日付はコンボボックスで入力される為まずコンボボックスから値を取得
                '年月日にて入力されている場合
                strYEAR = grp_diagnosis.Controls("cmb_diagnosis_year_" & itemNumber).Text
                strMonth = grp_diagnosis.Controls("cmb_diagnosis_month_" & itemNumber).Text
                strDay = grp_diagnosis.Controls("cmb_diagnosis_day_" & itemNumber).Text

                ' The SQL below treats the returned pattern as 6 full date, 4 year and month, 5
                ' month and day, 1 year, 2 month, 3 day. It uses inputValue as it stands after
                ' this call.
                dateType = getSearchType(strYEAR, strMonth, strDay, inputValue)

                Select Case conditionindex
                    Case 0 'に等しい
                        Select Case dateType
                            Case 6
                                searchSQL = " AND dia.DIAGNOSIS_DATE = '" & escapeStr(inputValue) & "'"
                            Case 4
                                ' Style 111 renders the date as yyyy/mm/dd. SQL Server's SUBSTRING
                                ' from position 0 with length 8 returns the first seven
                                ' characters, so 2021-03-15 becomes 2021/03 and is compared with
                                ' the year/month text.
                                searchSQL = " AND SUBSTRING(CONVERT(VARCHAR(100),dia.DIAGNOSIS_DATE,111),0,8) = '" & escapeStr(inputValue) & "' "
                            Case 5
                                ' SUBSTRING(...,6,5) takes characters 6 to 10 of yyyy/mm/dd, so
                                ' 2021-03-15 gives 03/15. This match ignores the year.
                                searchSQL = " AND SUBSTRING(CONVERT(VARCHAR(100),dia.DIAGNOSIS_DATE,111),6,5) = '" & escapeStr(inputValue) & "' "
                            Case 1
                                searchSQL = " AND YEAR(dia.DIAGNOSIS_DATE) = '" & escapeStr(inputValue) & "' "
                            Case 2
                                ' Month and day go through CInt, so text that is not a number
                                ' throws, and the Catch below ends the application.
                                searchSQL = " AND MONTH(dia.DIAGNOSIS_DATE) = '" & CInt(inputValue) & "' "
                            Case 3
                                searchSQL = " AND DAY(dia.DIAGNOSIS_DATE) = '" & CInt(inputValue) & "' "
                        End Select

                    Case 1 'に等しくない
                        Select Case dateType
                            Case 6
                                searchSQL = " AND dia.DIAGNOSIS_DATE <> '" & escapeStr(inputValue) & "'"
                            Case 4
                                searchSQL = " AND SUBSTRING(CONVERT(VARCHAR(100),dia.DIAGNOSIS_DATE,111),0,8) <> '" & escapeStr(inputValue) & "' "
                            Case 5
                                searchSQL = " AND SUBSTRING(CONVERT(VARCHAR(100),dia.DIAGNOSIS_DATE,111),6,5) <> '" & escapeStr(inputValue) & "' "
                            Case 1
                                searchSQL = " AND YEAR(dia.DIAGNOSIS_DATE) <> '" & escapeStr(inputValue) & "' "
                            Case 2
                                searchSQL = " AND MONTH(dia.DIAGNOSIS_DATE) <> '" & CInt(inputValue) & "' "
                            Case 3
                                searchSQL = " AND DAY(dia.DIAGNOSIS_DATE) <> '" & CInt(inputValue) & "' "
                        End Select
                    ' Before and after exist only for the full date, year/month and year patterns;
                    ' for month, day or month/day, searchSQL is left untouched. The zero-padded
                    ' yyyy/mm text sorts in date order, so < and > on the substring compare
                    ' chronologically.
                    Case 2 'より前
                        Select Case dateType
                            Case 6
                                searchSQL = " AND dia.DIAGNOSIS_DATE < '" & escapeStr(inputValue) & "'"
                            Case 4
                                searchSQL = " AND SUBSTRING(CONVERT(VARCHAR(100),dia.DIAGNOSIS_DATE,111),0,8) < '" & escapeStr(inputValue) & "' "
                            Case 1
                                searchSQL = " AND YEAR(dia.DIAGNOSIS_DATE) < '" & escapeStr(inputValue) & "' "
                        End Select
                    Case 3 'より後
                        Select Case dateType
                            Case 6
                                searchSQL = " AND dia.DIAGNOSIS_DATE > '" & escapeStr(inputValue) & "'"
                            Case 4
                                searchSQL = " AND SUBSTRING(CONVERT(VARCHAR(100),dia.DIAGNOSIS_DATE,111),0,8) > '" & escapeStr(inputValue) & "' "
                            Case 1
                                searchSQL = " AND YEAR(dia.DIAGNOSIS_DATE) > '" & escapeStr(inputValue) & "' "
                        End Select
                End Select

                ' The label is rebuilt from the raw combo texts after the SQL has already used the
                ' earlier value. For example, year 2021, month 3, day 15 with pattern 6 gives
                ' 2021年3月15日.
                Select Case dateType
                    Case 6
                        inputValue = strYEAR & "年" & strMonth & "月" & strDay & "日"
                    Case 4
                        inputValue = strYEAR & "年" & strMonth & "月"
                    Case 5
                        inputValue = strMonth & "月" & strDay & "日"
                    Case 1
                        inputValue = strYEAR & "年"
                    Case 2
                        inputValue = strMonth & "月"
                    Case 3
                        inputValue = strDay & "日"
                End Select

            ElseIf selectindex = 1 Then
                '選択項目が担当者の場合
                inputValue = grp_diagnosis.Controls("cmb_diagnosis_person_" & itemNumber).Text
                'SQL作成
                Select Case conditionindex
                    ' The eight cases follow the order of the person list in setDiagnosisitems:
                    ' contains, does not contain, equals, not equals, starts with, does not start
                    ' with, ends with, does not end with. LIKE patterns go through
                    ' escapeStrForLikeSearch and declare # as the escape character, while exact
                    ' comparisons use escapeStr.
                    Case 0
                        searchSQL = " AND dia.DIAGNOSIS_PERSON LIKE '%" & escapeStrForLikeSearch(inputValue) & "%' ESCAPE '#'"
                    Case 1
                        searchSQL = " AND dia.DIAGNOSIS_PERSON NOT LIKE '%" & escapeStrForLikeSearch(inputValue) & "%' ESCAPE '#'"
                    Case 2
                        searchSQL = " AND dia.DIAGNOSIS_PERSON = '" & escapeStr(inputValue) & "'"
                    Case 3
                        searchSQL = " AND dia.DIAGNOSIS_PERSON <> '" & escapeStr(inputValue) & "'"
                    Case 4
                        searchSQL = " AND dia.DIAGNOSIS_PERSON LIKE '" & escapeStrForLikeSearch(inputValue) & "%' ESCAPE '#'"
                    Case 5
                        searchSQL = " AND dia.DIAGNOSIS_PERSON NOT LIKE '" & escapeStrForLikeSearch(inputValue) & "%' ESCAPE '#'"
                    Case 6
                        searchSQL = " AND dia.DIAGNOSIS_PERSON LIKE '%" & escapeStrForLikeSearch(inputValue) & "' ESCAPE '#'"
                    Case 7
                        searchSQL = " AND dia.DIAGNOSIS_PERSON NOT LIKE '%" & escapeStrForLikeSearch(inputValue) & "' ESCAPE '#'"
                End Select

            ElseIf selectindex = 2 Then
                '選択項目が診断項目の場合
                '大分類を取得
                inputValue = grp_diagnosis.Controls("cmb_diagnosis_div1_" & itemNumber).Text
                'しようするテーブルが異なる為以下に分ける
                'SQL作成
                Select Case conditionindex
                    Case 0
                        ' Only equal and not equal exist here, matching the two entries
                        ' setDiagnosisitems loads for a diagnosis item.
                        searchSQL = " AND dia.TOP_CLASS = '" & escapeStr(inputValue) & "'"
                    Case 1
                        searchSQL = " AND dia.TOP_CLASS <> '" & escapeStr(inputValue) & "'"
                End Select
                '小分類部分取得
                Dim bottomValue As String
                ' This is the display Text of the second combo, which the top-class handler binds
                ' to NAME, so BOTTOM_CLASS is compared with the shown name and not with SEQ.
                bottomValue = grp_diagnosis.Controls("cmb_diagnosis_div2_" & itemNumber).Text
                ' The label joins the two class texts with no separator, so top A and bottom B
                ' gives AB.
                inputValue += bottomValue

                'SQL作成
                Select Case conditionindex
                    Case 0
                        ' Both clauses are joined with AND. For "not equal" only the top class is
                        ' written with <>: the caller turns the first <> into = and drops the
                        ' customers found, so a customer is dropped only when both classes match.
                        searchSQL = searchSQL & " AND dia.BOTTOM_CLASS = '" & escapeStr(bottomValue) & "'"
                    Case 1
                        searchSQL = searchSQL & " AND dia.BOTTOM_CLASS = '" & escapeStr(bottomValue) & "'"
                End Select
            End If

            Return result

        Catch ex As Exception
            ' This logs the message and stack trace, shows error 90001 and then End stops the
            ' whole application, so the caller never gets a return value on failure; every Catch
            ' in this file does the same.
            Dim logWriter As New clsLog
            logWriter.outErrLog(ex.Message & vbCrLf & ex.StackTrace)
            ErrMsgDialog_2(getErrMsg("90001", ex))
            End
        End Try

    End Function

    ''' <summary>
    ''' 診断項目の項目再設定
    ''' </summary>
    ''' <remarks>日付、担当者、診断項目の選択肢の再設定を行う</remarks>
    Private Sub setDiagnosisitems(ByVal itemNumber As Integer, ByVal selectindex As Integer)

        ' Reloads the condition list for the chosen item, hides every input in the row, then
        ' places and shows only the inputs for that item. For a date item it may also open the
        ' date range dialog and copy its result into the holder combos.
        Try

            ' Only row 1 is handled; any larger row number returns with nothing changed.
            If itemNumber > 1 Then
                Exit Sub
            End If

            Dim nextItemLocation As New System.Drawing.Point
            Dim nextYLocation As Integer

            ' Row 1 has offset 0, so its controls sit at the base Y values used below.
            If itemNumber = 1 Then
                nextYLocation = 0
            ElseIf itemNumber = 2 Then
                nextYLocation = 23
            ElseIf itemNumber = 3 Then
                nextYLocation = 45
            ElseIf itemNumber = 4 Then
                nextYLocation = 67
            End If

            Dim detailCombo As System.Windows.Forms.ComboBox
            detailCombo = grp_diagnosis.Controls("cmb_diagnosis_Condition" & itemNumber)
            detailCombo.Items.Clear()

            ' The order of the entries added here is the conditionindex order that
            ' setDiagnosisCond switches on, so reordering them changes the generated SQL.
            If selectindex = 0 Then
                '日付の場合
                detailCombo.Items.Add("に等しい")
                detailCombo.Items.Add("に等しくない")
                detailCombo.Items.Add("より前")
                detailCombo.Items.Add("より後")
                detailCombo.SelectedIndex = 0
            ElseIf selectindex = 2 Then
                '診断項目の場合
                detailCombo.Items.Add("に等しい")
                detailCombo.Items.Add("に等しくない")
                detailCombo.SelectedIndex = 0
            ElseIf selectindex = 1 Then
                '担当者の場合
                detailCombo.Items.Add("を含む")
                detailCombo.Items.Add("を含まない")
                detailCombo.Items.Add("に等しい")
                detailCombo.Items.Add("に等しくない")
                detailCombo.Items.Add("で始まる")
                detailCombo.Items.Add("で始まらない")
                detailCombo.Items.Add("で終わる")
                detailCombo.Items.Add("で終わらない")
                detailCombo.SelectedIndex = 0
            End If

            grp_diagnosis.Controls("cmb_diagnosis_Condition" & itemNumber).Visible = True

            ' The dialog is created on every call but shown only for a date item when mInitFlg is
            ' False. It is disposed at the end either way.
            Dim dateRangeF As New frm_search_condition_range

            '全てのItemを一旦非表示にする
            setDiagnosisItemVisible(itemNumber, False)

            If selectindex = 0 Then
                '選択項目が日付の場合
                nextItemLocation.X = 126
                nextItemLocation.Y = 16 + nextYLocation
                grp_diagnosis.Controls("txt_diagnosis_birthday_" & itemNumber).Location = nextItemLocation
                grp_diagnosis.Controls("txt_diagnosis_birthday_" & itemNumber).Text = ""
                grp_diagnosis.Controls("txt_diagnosis_birthday_" & itemNumber).Visible = True

                nextItemLocation.X = 335
                nextItemLocation.Y = 12 + nextYLocation
                grp_diagnosis.Controls("btn_diagnosis_" & itemNumber).Location = nextItemLocation
                grp_diagnosis.Controls("btn_diagnosis_" & itemNumber).Visible = True

                ' For dates, the condition combo made visible above is hidden again, because the
                ' range dialog supplies its own condition.
                grp_diagnosis.Controls("cmb_diagnosis_Condition" & itemNumber).Visible = False
            ElseIf selectindex = 1 Then
                '選択項目が担当者の場合
                nextItemLocation.X = 126
                nextItemLocation.Y = 16 + nextYLocation
                grp_diagnosis.Controls("cmb_diagnosis_person_" & itemNumber).Location = nextItemLocation
                grp_diagnosis.Controls("cmb_diagnosis_person_" & itemNumber).Text = ""
                grp_diagnosis.Controls("cmb_diagnosis_person_" & itemNumber).Visible = True
            ElseIf selectindex = 2 Then
                '選択項目が診断項目の場合
                nextItemLocation.X = 126
                nextItemLocation.Y = 16 + nextYLocation
                grp_diagnosis.Controls("cmb_diagnosis_div1_" & itemNumber).Location = nextItemLocation
                grp_diagnosis.Controls("cmb_diagnosis_div1_" & itemNumber).Text = ""
                grp_diagnosis.Controls("cmb_diagnosis_div1_" & itemNumber).Visible = True

                ' The bottom-class combo sits on the same line as the top-class combo, to its
                ' right.
                nextItemLocation.X = 214
                nextItemLocation.Y = 16 + nextYLocation
                grp_diagnosis.Controls("cmb_diagnosis_div2_" & itemNumber).Location = nextItemLocation
                grp_diagnosis.Controls("cmb_diagnosis_div2_" & itemNumber).Text = ""
                grp_diagnosis.Controls("cmb_diagnosis_div2_" & itemNumber).Visible = True
            End If

            '設定画面が開かれた時のみ表示
            If selectindex = 0 And Not mInitFlg Then

                dateRangeF.mDataKbn = 0
                dateRangeF.mItemName = "診断日"
                grp_diagnosis.Controls("btn_diagnosis_" & itemNumber).Text = "日付指定"
                '初期値(診断日⇔生年月日切り替え動作用)
                If txt_diagnosis_birthday_1.Text = "" Then
                    For k As Integer = 0 To 1
                        dateRangeF.mInitYearIndex(k) = -1
                        dateRangeF.mInitMonthIndex(k) = -1
                        dateRangeF.mInitDayIndex(k) = -1
                        dateRangeF.mInitDateConditionIndex(k) = -1
                    Next
                Else
                    For k As Integer = 0 To 1
                        ' Because + binds tighter than &, k + 61 is added before the
                        ' concatenation: k = 0 reads cmb_year_61 and k = 1 reads cmb_year_62. The
                        ' init arrays are 0-based, while the dialog combos are numbered 1 and 2.
                        dateRangeF.mInitYearIndex(k) = CType(grp_diagnosis.Controls("cmb_year_" & k + 61), ComboBox).SelectedIndex
                        dateRangeF.mInitMonthIndex(k) = CType(grp_diagnosis.Controls("cmb_month_" & k + 61), ComboBox).SelectedIndex
                        dateRangeF.mInitDayIndex(k) = CType(grp_diagnosis.Controls("cmb_day_" & k + 61), ComboBox).SelectedIndex
                        dateRangeF.mInitDateConditionIndex(k) = CType(grp_diagnosis.Controls("cmb_condition" & k + 61), ComboBox).SelectedIndex
                    Next
                End If
                If dateRangeF.ShowDialog() = Windows.Forms.DialogResult.OK Then
                    ' OKの場合
                    SetHiddenCombo(grp_diagnosis, 0, "cmb_Condition", 60)                           ' 非表示中の絞込条件コンボボックスの各値をリセット
                    txt_diagnosis_birthday_1.Text = DispDateRange(dateRangeF.mCondition, dateRangeF.mItem1, dateRangeF.mItem2, dateRangeF.mItem3)   ' 日付範囲指定の表示文言の生成・表示
                    ' Here k runs from 1 to 2, so k + 60 again names holders 61 and 62: dialog
                    ' cmb_year_1 goes to cmb_year_61 and cmb_year_2 to cmb_year_62. Only
                    ' SelectedIndex is copied, so holder and dialog combos must hold matching item
                    ' lists.
                    For k As Integer = 1 To 2
                        CType(grp_diagnosis.Controls("cmb_year_" & k + 60), ComboBox).SelectedIndex = CType(dateRangeF.pnl_Date.Controls("cmb_year_" & k), ComboBox).SelectedIndex                                         ' 年の値を検索項目（holderのコンボボックス）に反映
                        CType(grp_diagnosis.Controls("cmb_month_" & k + 60), ComboBox).SelectedIndex = CType(dateRangeF.pnl_Date.Controls("cmb_month_" & k), ComboBox).SelectedIndex                                       '月
                        CType(grp_diagnosis.Controls("cmb_day_" & k + 60), ComboBox).SelectedIndex = CType(dateRangeF.pnl_Date.Controls("cmb_day_" & k), ComboBox).SelectedIndex                                             '日
                        CType(grp_diagnosis.Controls("cmb_condition" & k + 60), ComboBox).SelectedIndex = CType(dateRangeF.pnl_Date.Controls("cmb_Date_Condition" & k), ComboBox).SelectedIndex        '検索条件
                    Next
                End If
            End If
            ' ShowDialog does not dispose the form when it closes, so it is released here.
            dateRangeF.Dispose()

        Catch ex As Exception
            Dim logWriter As New clsLog
            logWriter.outErrLog(ex.Message & vbCrLf & ex.StackTrace)
            ErrMsgDialog_2(getErrMsg("90001", ex))
            End
        End Try

    End Sub

    ''' <summary>
    ''' チェック関数
    ''' </summary>
    ''' <param name="itemNumber"></param>
    ''' <param name="selectindex"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Private Function checkDiagnosis(ByVal itemNumber As Integer, ByVal selectindex As Integer) As String

        ' Collects one line per missing value for the row's item and returns them joined; an empty
        ' string means the row passed. For a diagnosis item, both messages can come back together.
        Try
            Dim Result As String = ""

            ' The date check only looks at the range text shown in the text box. The Controls
            ' string key is matched without regard to case, so txt_Diagnosis_ finds
            ' txt_diagnosis_.
            If selectindex = 0 Then
                '日付
                If grp_diagnosis.Controls("txt_Diagnosis_birthday_" & itemNumber).Text = "" Then
                    Result &= "診断日が正しくありません。" & vbCrLf
                End If
            ElseIf selectindex = 1 Then
                '担当者
                If grp_diagnosis.Controls("cmb_diagnosis_person_" & itemNumber).Text = "" Then
                    Result = Result & "診断担当者が入力されていません。" & vbCrLf
                End If
            ElseIf selectindex = 2 Then
                '診断項目の場合
                If grp_diagnosis.Controls("cmb_diagnosis_div1_" & itemNumber).Text = "" Then
                    Result = Result & "診断項目１が入力されていません。" & vbCrLf
                End If
                If grp_diagnosis.Controls("cmb_diagnosis_div2_" & itemNumber).Text = "" Then
                    Result = Result & "診断項目２が入力されていません。" & vbCrLf
                End If
            End If
            Return Result
        Catch ex As Exception
            Dim logWriter As New clsLog
            logWriter.outErrLog(ex.Message & vbCrLf & ex.StackTrace)
            ErrMsgDialog_2(getErrMsg("90001", ex))
            End
        End Try


    End Function
#End Region

#Region "ペット関連"

    ''' <summary>
    ''' チェック関数
    ''' </summary>
    ''' <param name="itemNumber"></param>
    ''' <param name="selectindex"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Private Function checkPets(ByVal itemNumber As Integer, ByVal selectindex As Integer) As String

        ' Follows the same pattern for the pet row: item 0 needs kind text and item 1 needs memo
        ' text. Any other index returns an empty string.
        Try
            Dim Result As String = ""
            Dim inputValue As String

            If selectindex = 0 Then
                inputValue = grp_pet.Controls("txt_pet_kind_" & itemNumber).Text
                If inputValue = "" Then
                    Result = Result & "種類が入力されていません。" & vbCrLf
                End If
            ElseIf selectindex = 1 Then
                inputValue = grp_pet.Controls("txt_pet_memo_" & itemNumber).Text
                If inputValue = "" Then
                    Result = Result & "メモが入力されていません。" & vbCrLf
                End If
            End If

            Return Result
        Catch ex As Exception
            Dim logWriter As New clsLog
            logWriter.outErrLog(ex.Message & vbCrLf & ex.StackTrace)
            ErrMsgDialog_2(getErrMsg("90001", ex))
            End
        End Try

    End Function

    Private Sub cmb_diagnosis_div1_1_SelectionChangeCommitted(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmb_diagnosis_div1_1.SelectionChangeCommitted
        ' When the user commits a top class, the bottom-class combo is rebound to the rows
        ' getWaterAppliance returns for the selected value. It shows NAME and keeps SEQ as the
        ' value. This event fires only on a user choice, not when code sets the selection.
        Try
            Dim commonName As New clsCommonName
            cmb_diagnosis_div2_1.DataSource = commonName.getWaterAppliance(cmb_diagnosis_div1_1.SelectedValue).Tables(0)
            cmb_diagnosis_div2_1.DisplayMember = "NAME"
            cmb_diagnosis_div2_1.ValueMember = "SEQ"
        Catch ex As Exception
            Dim logWriter As New clsLog
            logWriter.outErrLog(ex.Message & vbCrLf & ex.StackTrace)
            ErrMsgDialog_2(getErrMsg("90001", ex))
            End
        End Try
    End Sub

    Private Sub chk_pet1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chk_pet1.CheckedChanged
        ' Ticking the box enables the pet item combo, its condition combo and both pet text boxes;
        ' unticking disables them all.
        cmb_pet1.Enabled = chk_pet1.Checked
        cmb_Pet_Condition1.Enabled = chk_pet1.Checked

        setPetItemEnable(1, chk_pet1.Checked)
    End Sub

    Private Sub setPetItemEnable(ByVal itemNumber As Integer, ByVal value As Boolean)
        Try
            ' Both text boxes are switched together, whichever one is currently shown.
            grp_pet.Controls("txt_pet_kind_" & itemNumber).Enabled = value
            grp_pet.Controls("txt_pet_memo_" & itemNumber).Enabled = value
        Catch ex As Exception
            Dim logWriter As New clsLog
            logWriter.outErrLog(ex.Message & vbCrLf & ex.StackTrace)
            ErrMsgDialog_2(getErrMsg("90001", ex))
            End
        End Try

    End Sub

    Private Sub chk_pet2_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chk_pet2.CheckedChanged
        ' The condition list is rebuilt and reset to equals on every change of the box, whether it
        ' was ticked or unticked.
        cmb_Pet_Condition2.Enabled = chk_pet2.Checked

        cmb_Pet_Condition2.Items.Clear()
        cmb_Pet_Condition2.Items.Add("に等しい")
        cmb_Pet_Condition2.Items.Add("に等しくない")
        cmb_Pet_Condition2.SelectedIndex = 0
    End Sub

    Private Sub cmb_pet1_SelectionChangeCommitted(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmb_pet1.SelectionChangeCommitted
        Try
            ' Only row 1 has an item combo wired here; the chosen index selects kind (0) or memo
            ' (1).
            setPetItems(1, cmb_pet1.SelectedIndex)
        Catch ex As Exception
            Dim logWriter As New clsLog
            logWriter.outErrLog(ex.Message & vbCrLf & ex.StackTrace)
            ErrMsgDialog_2(getErrMsg("90001", ex))
            End
        End Try

    End Sub

    ''' <summary>
    ''' ペットの項目再設定
    ''' </summary>
    ''' <param name="itemNumber"></param>
    ''' <remarks></remarks>
    Private Sub setPetItems(ByVal itemNumber As Integer, ByVal select_index As Integer)

        Try
            ' Row 2 only gets the two-entry equal and not-equal list and keeps its other controls
            ' as they are.
            If itemNumber = 2 Then

                cmb_Pet_Condition2.Items.Clear()
                cmb_Pet_Condition2.Items.Add("に等しい")
                cmb_Pet_Condition2.Items.Add("に等しくない")
                cmb_Pet_Condition2.SelectedIndex = 0
                Exit Sub
            End If

            ' Row 1 gets the eight text conditions in the same order used for the person search.
            cmb_Pet_Condition1.Items.Clear()
            cmb_Pet_Condition1.Items.Add("を含む")
            cmb_Pet_Condition1.Items.Add("を含まない")
            cmb_Pet_Condition1.Items.Add("に等しい")
            cmb_Pet_Condition1.Items.Add("に等しくない")
            cmb_Pet_Condition1.Items.Add("で始まる")
            cmb_Pet_Condition1.Items.Add("で始まらない")
            cmb_Pet_Condition1.Items.Add("で終わる")
            cmb_Pet_Condition1.Items.Add("で終わらない")
            cmb_Pet_Condition1.SelectedIndex = 0

            ' Both text boxes are hidden first so that only the one for the chosen item is shown.
            ' An index other than 0 or 1 leaves both hidden.
            setPetItemVisible(False)

            Dim nextItemLocation As New System.Drawing.Point
            ' The chosen box is moved to the shared slot at (126, 17) and cleared, so kind and
            ' memo occupy the same spot.
            nextItemLocation.X = 126
            nextItemLocation.Y = 17

            If select_index = 0 Then
                txt_pet_kind_1.Location = nextItemLocation
                txt_pet_kind_1.Text = ""
                txt_pet_kind_1.Visible = True
            ElseIf select_index = 1 Then
                txt_pet_memo_1.Location = nextItemLocation
                txt_pet_memo_1.Text = ""
                txt_pet_memo_1.Visible = True
            End If

        Catch ex As Exception
            Dim logWriter As New clsLog
            logWriter.outErrLog(ex.Message & vbCrLf & ex.StackTrace)
            ErrMsgDialog_2(getErrMsg("90001", ex))
            End
        End Try

    End Sub

    ''' <summary>
    ''' ペット項目の可視設定
    ''' </summary>
    ''' <param name="IsVisible">可視であればtrue</param>
    ''' <remarks></remarks>
    Private Sub setPetItemVisible(ByVal IsVisible As Boolean)

        Try
            ' Only the row-1 text boxes are affected; the row-2 controls keep their visibility.
            txt_pet_kind_1.Visible = IsVisible
            txt_pet_memo_1.Visible = IsVisible

        Catch ex As Exception
            Dim logWriter As New clsLog
            logWriter.outErrLog(ex.Message & vbCrLf & ex.StackTrace)
            ErrMsgDialog_2(getErrMsg("90001", ex))
            End
        End Try

    End Sub

#End Region


End Class
