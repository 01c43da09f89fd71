' Turns the choices made in the subcontractor and diagnosis groups of the search form into SQL
' condition fragments and readable summary lines. For the subcontractor row, picking a field makes
' setSubcontractoritems fill the operator combo and show one input control. checkSubcontractor
' then reports an empty input, and setSubcontractorCond maps the field index, operator index and
' input to an " AND ..." fragment. The operator indexes only mean the right thing if the combo
' items are added in the same order the condition builder tests them. For diagnosis, the checkbox
' enables the row, a committed field choice rebuilds it, and setDiagnosisCondition appends one
' summary line and one SQL line to txt_SearchCondition and txt_searchSQL. Every control is looked
' up by name plus itemNumber, and every method logs any exception, shows error 90001 and ends the
' application.
Partial Public Class frm_search_condition

    ''' <summary>
    ''' 【関数名】setSubcontractorCond
    ''' 【処理概要】施工会社情報をセットする
    ''' 【引数】(In)    name         : 項目コントロール名の末尾
    '''        (In)    selectindex  : コンボ・ボックスの選択インデックス
    '''        (In)    conditionindex  : 条件コンボ・ボックスの選択インデックス
    '''        (In/Out)inputValue   : 画面に入力された値
    '''        (In/Out)searchSQL   : 検索用SQL条件文
    ''' 【戻り値】なし
    ''' 【機能説明】
    ''' 【備考】
    ''' </summary>
    ''' <param name="itemNumber">項目番</param>
    ''' <param name="selectindex"></param>
    ''' <param name="conditionindex"></param>
    ''' <param name="inputValue"></param>
    ''' <param name="searchSQL"></param>
    ''' <returns></returns>
    ''' <remarks>
    ''' <para>作成情報：2010/03/06</para>
    ''' <para>改訂情報：</para>
    ''' </remarks>
    Private Function setSubcontractorCond(ByVal itemNumber As Integer, ByVal selectindex As Integer, ByVal conditionindex As String, ByRef inputValue As String, ByRef searchSQL As String) As String

        ' A field control name that does not exist makes Controls(name) return Nothing, so the
        ' .Text access throws and lands in the handler below, which ends the program rather than
        ' returning.
        Try
            ' The return value stays "" for every field except the phone field. The fragment
            ' itself reaches the caller through the ByRef searchSQL, and the raw text through the
            ' ByRef inputValue.
            setSubcontractorCond = ""   'ここからSubcontractorの条件項目を追加する
            '工事名選択の場合
            If selectindex = 0 Then

                ' conditionindex is a String compared with numbers, so it must hold numeric text
                ' such as "3". Text like "abc" fails the conversion and goes to the handler.
                inputValue = grp_subcontractor.Controls("txt_subcontractor_construction_" & itemNumber).Text
                ' Operator indexes 0 to 7 follow the order of the eight labels added in
                ' setSubcontractoritems: contains, not contains, equals, not equals, starts with,
                ' not starts with, ends with, not ends with. An index outside the handled range
                ' leaves searchSQL as the caller passed it.
                If conditionindex = 0 Then
                    ' LIKE patterns go through escapeStrForLikeSearch and declare '#' as the
                    ' escape character, so that helper must escape with '#' for literal wildcard
                    ' characters to match. For input X, index 0 gives " AND est.CONSTRUCTION_NAME
                    ' LIKE '%" + escaped X + "%' ESCAPE '#'".
                    searchSQL = " AND est.CONSTRUCTION_NAME LIKE '%" & escapeStrForLikeSearch(inputValue) & "%' ESCAPE '#'"
                ElseIf conditionindex = 1 Then
                    searchSQL = " AND est.CONSTRUCTION_NAME NOT LIKE '%" & escapeStrForLikeSearch(inputValue) & "%' ESCAPE '#'"
                ElseIf conditionindex = 2 Then
                    ' Equality tests use escapeStr and no ESCAPE clause, because the value is
                    ' compared as a plain literal with no wildcards.
                    searchSQL = " AND est.CONSTRUCTION_NAME = '" & escapeStr(inputValue) & "'"
                ElseIf conditionindex = 3 Then
                    searchSQL = " AND est.CONSTRUCTION_NAME <> '" & escapeStr(inputValue) & "'"
                ElseIf conditionindex = 4 Then
                    ' Index 4 matches a prefix: the pattern has only a trailing %, so input "AB"
                    ' gives LIKE 'AB%'.
                    searchSQL = " AND est.CONSTRUCTION_NAME LIKE '" & escapeStrForLikeSearch(inputValue) & "%' ESCAPE '#'"
                ElseIf conditionindex = 5 Then
                    searchSQL = " AND est.CONSTRUCTION_NAME NOT LIKE '" & escapeStrForLikeSearch(inputValue) & "%' ESCAPE '#'"
                ElseIf conditionindex = 6 Then
                    ' Index 6 matches a suffix: the pattern has only a leading %, so input "AB"
                    ' gives LIKE '%AB'.
                    searchSQL = " AND est.CONSTRUCTION_NAME LIKE '%" & escapeStrForLikeSearch(inputValue) & "' ESCAPE '#'"
                ElseIf conditionindex = 7 Then
                    searchSQL = " AND est.CONSTRUCTION_NAME NOT LIKE '%" & escapeStrForLikeSearch(inputValue) & "' ESCAPE '#'"
                End If

                '業種選択の場合
            ElseIf selectindex = 1 Then

                ' The trade field offers only equals and not equals, matching the two labels added
                ' for selectindex 1. Operator indexes 2 and above therefore leave searchSQL
                ' unchanged.
                inputValue = grp_subcontractor.Controls("cmb_subcontractor_gyousyu_" & itemNumber).Text
                If conditionindex = 0 Then
                    searchSQL = " AND subcon.GYOUSYU = '" & escapeStr(inputValue) & "'"
                ElseIf conditionindex = 1 Then
                    searchSQL = " AND subcon.GYOUSYU <> '" & escapeStr(inputValue) & "'"
                End If

                '施工業者選択の場合
            ElseIf selectindex = 2 Then

                ' The text of the combo is read rather than its selected item, so typed text that
                ' is not in the list is searched as well. This fragment and the ones below refer
                ' to the alias subcon, while the construction name uses est, so the query they are
                ' joined into must define both aliases.
                inputValue = grp_subcontractor.Controls("cmb_subcontractor_trader_" & itemNumber).Text
                If conditionindex = 0 Then
                    searchSQL = " AND subcon.SUBCONTRACTOR_NAME LIKE '%" & escapeStrForLikeSearch(inputValue) & "%' ESCAPE '#'"
                ElseIf conditionindex = 1 Then
                    searchSQL = " AND subcon.SUBCONTRACTOR_NAME NOT LIKE '%" & escapeStrForLikeSearch(inputValue) & "%' ESCAPE '#'"
                ElseIf conditionindex = 2 Then
                    searchSQL = " AND subcon.SUBCONTRACTOR_NAME = '" & escapeStr(inputValue) & "'"
                ElseIf conditionindex = 3 Then
                    searchSQL = " AND subcon.SUBCONTRACTOR_NAME <> '" & escapeStr(inputValue) & "'"
                ElseIf conditionindex = 4 Then
                    searchSQL = " AND subcon.SUBCONTRACTOR_NAME LIKE '" & escapeStrForLikeSearch(inputValue) & "%' ESCAPE '#'"
                ElseIf conditionindex = 5 Then
                    searchSQL = " AND subcon.SUBCONTRACTOR_NAME NOT LIKE '" & escapeStrForLikeSearch(inputValue) & "%' ESCAPE '#'"
                ElseIf conditionindex = 6 Then
                    searchSQL = " AND subcon.SUBCONTRACTOR_NAME LIKE '%" & escapeStrForLikeSearch(inputValue) & "' ESCAPE '#'"
                ElseIf conditionindex = 7 Then
                    searchSQL = " AND subcon.SUBCONTRACTOR_NAME NOT LIKE '%" & escapeStrForLikeSearch(inputValue) & "' ESCAPE '#'"
                End If

                '施工担当者選択の場合
            ElseIf selectindex = 3 Then

                ' The person field uses the same eight-operator mapping as the construction name,
                ' applied to subcon.PERSON.
                inputValue = grp_subcontractor.Controls("txt_subcontractor_person_" & itemNumber).Text
                If conditionindex = 0 Then
                    searchSQL = " AND subcon.PERSON LIKE '%" & escapeStrForLikeSearch(inputValue) & "%' ESCAPE '#'"
                ElseIf conditionindex = 1 Then
                    searchSQL = " AND subcon.PERSON NOT LIKE '%" & escapeStrForLikeSearch(inputValue) & "%' ESCAPE '#'"
                ElseIf conditionindex = 2 Then
                    searchSQL = " AND subcon.PERSON = '" & escapeStr(inputValue) & "'"
                ElseIf conditionindex = 3 Then
                    searchSQL = " AND subcon.PERSON <> '" & escapeStr(inputValue) & "'"
                ElseIf conditionindex = 4 Then
                    searchSQL = " AND subcon.PERSON LIKE '" & escapeStrForLikeSearch(inputValue) & "%' ESCAPE '#'"
                ElseIf conditionindex = 5 Then
                    searchSQL = " AND subcon.PERSON NOT LIKE '" & escapeStrForLikeSearch(inputValue) & "%' ESCAPE '#'"
                ElseIf conditionindex = 6 Then
                    searchSQL = " AND subcon.PERSON LIKE '%" & escapeStrForLikeSearch(inputValue) & "' ESCAPE '#'"
                ElseIf conditionindex = 7 Then
                    searchSQL = " AND subcon.PERSON NOT LIKE '%" & escapeStrForLikeSearch(inputValue) & "' ESCAPE '#'"
                End If

                '上付き電話番号選択の場合
            ElseIf selectindex = 4 Then

                ' The phone field has five operators with no ends-with forms, matching the five
                ' labels that setSubcontractoritems adds for selectindex 4.
                inputValue = grp_subcontractor.Controls("txt_subcontractor_phone_top_" & itemNumber).Text
                Dim setPhone As String = ""
                ' This is the only branch that sets a non-empty return value, the raw phone text.
                ' setPhone then holds the same text as inputValue.
                setSubcontractorCond = grp_subcontractor.Controls("txt_subcontractor_phone_top_" & itemNumber).Text
                setPhone = setSubcontractorCond

                If conditionindex = 0 Then
                    ' Like the other fields, a contains search wraps the escaped text in % on both
                    ' sides. Index 4 below is a prefix match on PHONE.
                    searchSQL = " AND subcon.PHONE LIKE '%" & escapeStrForLikeSearch(setPhone) & "%' ESCAPE '#'"
                ElseIf conditionindex = 1 Then
                    searchSQL = " AND subcon.PHONE NOT LIKE '%" & escapeStrForLikeSearch(setPhone) & "%' ESCAPE '#'"
                ElseIf conditionindex = 2 Then
                    searchSQL = " AND subcon.PHONE = '" & escapeStr(setPhone) & "'"
                ElseIf conditionindex = 3 Then
                    searchSQL = " AND subcon.PHONE <> '" & escapeStr(setPhone) & "'"
                ElseIf conditionindex = 4 Then
                    searchSQL = " AND subcon.PHONE LIKE '" & escapeStrForLikeSearch(setPhone) & "%' ESCAPE '#'"
                End If

            End If


            ' Exit Function leaves the method with whatever return value and ByRef outputs were
            ' set above.
            Exit Function
        Catch ex As Exception
            ' The handler logs the message and stack trace, shows the dialog for code 90001, and
            ' then End stops the whole application, so callers never receive the exception.
            Dim writeLog As New clsLog()
            writeLog.outErrLog(ex.Message & vbCrLf & ex.StackTrace)
            ErrMsgDialog_2(getErrMsg("90001", ex))
            End
        End Try
    End Function

    ''' <summary>
    ''' 【関数名】setSubcontractoritems
    ''' 【処理概要】個人・施工業者情報検索項目　の項目を設定する
    ''' 【引数】(In/Out)name：項目コントロール名の末尾
    '''        (In)    selectindex：コンボ・ボックスの選択インデックス
    ''' 【戻り値】なし
    ''' 【機能説明】
    ''' 【備考】
    ''' </summary>
    ''' <param name="itemNumber"></param>
    ''' <param name="selectindex"></param>
    ''' <remarks>
    ''' <para>作成情報：2010/02/08</para>
    ''' <para>改訂情報：2010/03/06 add</para>
    ''' </remarks>
    Private Sub setSubcontractoritems(ByVal itemNumber As Integer, ByVal selectindex As Integer)
        Try

            Dim targetCombo As ComboBox
            Dim top As Integer

            ' Only row 1 is handled. A higher itemNumber returns with the combo and controls left
            ' untouched.
            If itemNumber > 1 Then  '現在は1項目しか対応していないのでそれ以外は作業しない
                Exit Sub
            End If

            Dim LabelLoc As Point = New Point()

            ' Rows are meant to be spaced 20 pixels apart, with an offset of 20 × (itemNumber −
            ' 1). Row 1 gets offset 0.
            If itemNumber = 1 Then
                top = 0
            ElseIf itemNumber = 2 Then
                top = 20
            ElseIf itemNumber = 3 Then
                top = 40
            ElseIf itemNumber = 4 Then
                top = 60
            End If


            ' The operator combo is named without an underscore before the number, unlike the
            ' input controls. Clearing it first stops labels from a previous field from piling up.
            targetCombo = grp_subcontractor.Controls("cmb_subcontractor_Condition" & itemNumber)
            targetCombo.Items.Clear()
            ' Construction name, trader and person all get the eight operators. Their order here
            ' defines conditionindex values 0 to 7 in setSubcontractorCond.
            If selectindex = 0 Or selectindex = 3 Or selectindex = 2 Then    'ここからSubcontractorの条件項目を追加する
                targetCombo.Items.Add("を含む")
                targetCombo.Items.Add("を含まない")
                targetCombo.Items.Add("に等しい")
                targetCombo.Items.Add("に等しくない")
                targetCombo.Items.Add("で始まる")
                targetCombo.Items.Add("で始まらない")
                targetCombo.Items.Add("で終わる")
                targetCombo.Items.Add("で終わらない")
                ' Resetting to index 0 makes "contains" the default, so the operator combo never
                ' stays at -1 after the field changes.
                targetCombo.SelectedIndex = 0
            ElseIf selectindex = 1 Then
                ' The trade field offers only the two equality operators, which become
                ' conditionindex 0 and 1.
                targetCombo.Items.Add("に等しい")
                targetCombo.Items.Add("に等しくない")
                targetCombo.SelectedIndex = 0
            ElseIf selectindex = 4 Then
                ' The phone field gets five operators with no ends-with pair, in the same order as
                ' the first five of the full list.
                targetCombo.Items.Add("を含む")
                targetCombo.Items.Add("を含まない")
                targetCombo.Items.Add("に等しい")
                targetCombo.Items.Add("に等しくない")
                targetCombo.Items.Add("で始まる")
                targetCombo.SelectedIndex = 0
            End If
            ' This call is made with False before one input control is made visible below, so the
            ' Visible = True that follows is the last write for that control.
            setSubcontractorItemVisible(itemNumber, False)
            '選択インデックスに応じて作業
            If selectindex = 0 Then '工事名選択した場合
                ' Each input control sits at X 126 and Y 16 + top, which for row 1 is (126, 16).
                LabelLoc.X = 126
                LabelLoc.Y = 16 + top
                grp_subcontractor.Controls("txt_subcontractor_construction_" & itemNumber).Location = LabelLoc
                ' Clearing the text means a value typed for an earlier field choice cannot reach
                ' checkSubcontractor or setSubcontractorCond.
                grp_subcontractor.Controls("txt_subcontractor_construction_" & itemNumber).Text = ""
                grp_subcontractor.Controls("txt_subcontractor_construction_" & itemNumber).Visible = True
            ElseIf selectindex = 1 Then '業種選択した場合
                LabelLoc.X = 126
                LabelLoc.Y = 16 + top
                grp_subcontractor.Controls("cmb_subcontractor_gyousyu_" & itemNumber).Location = LabelLoc
                grp_subcontractor.Controls("cmb_subcontractor_gyousyu_" & itemNumber).Text = ""
                grp_subcontractor.Controls("cmb_subcontractor_gyousyu_" & itemNumber).Visible = True
            ElseIf selectindex = 2 Then '施工業者選択した場合
                LabelLoc.X = 126
                LabelLoc.Y = 16 + top
                grp_subcontractor.Controls("cmb_subcontractor_trader_" & itemNumber).Location = LabelLoc
                grp_subcontractor.Controls("cmb_subcontractor_trader_" & itemNumber).Text = ""
                grp_subcontractor.Controls("cmb_subcontractor_trader_" & itemNumber).Visible = True
            ElseIf selectindex = 3 Then '施工担当者選択した場合
                LabelLoc.X = 126
                LabelLoc.Y = 16 + top
                grp_subcontractor.Controls("txt_subcontractor_person_" & itemNumber).Location = LabelLoc
                grp_subcontractor.Controls("txt_subcontractor_person_" & itemNumber).Text = ""
                grp_subcontractor.Controls("txt_subcontractor_person_" & itemNumber).Visible = True
            ElseIf selectindex = 4 Then '上付き電話番号選択した場合
                LabelLoc.X = 126
                LabelLoc.Y = 16 + top
                grp_subcontractor.Controls("txt_subcontractor_phone_top_" & itemNumber).Location = LabelLoc
                grp_subcontractor.Controls("txt_subcontractor_phone_top_" & itemNumber).Text = ""
                grp_subcontractor.Controls("txt_subcontractor_phone_top_" & itemNumber).Visible = True
            End If


        Catch ex As Exception
            Dim writeLog As New clsLog()
            writeLog.outErrLog(ex.Message & vbCrLf & ex.StackTrace)
            ErrMsgDialog_2(getErrMsg("90001", ex))
            End
        End Try
    End Sub

    ''' <summary>
    ''' 【関数名】checkSubcontractor
    ''' 【処理概要】施工会社情報が入力されているかチェックする
    ''' 【引数】(In)    name         : 項目コントロール名の末尾
    '''        (In)    selectindex  : コンボ・ボックスの選択インデックス
    ''' 【戻り値】なし
    ''' 【機能説明】
    ''' 【備考】
    ''' </summary>
    ''' <param name="itemNumber">項目番</param>
    ''' <param name="selectindex"></param>
    ''' <returns></returns>
    ''' <remarks>
    ''' <para>作成情報：2010/02/08</para>
    ''' <para>改訂情報：2010/03/06 add</para>
    ''' </remarks>
    Private Function checkSubcontractor(ByVal itemNumber As Integer, ByVal selectindex As Integer) As String
        Try
            ' Returns "" when the input is present, and also for any selectindex outside 0 to 4.
            ' Each message ends with vbCrLf, so callers can join the results of several checks
            ' into one list.
            checkSubcontractor = ""
            '工事名選択の場合
            If selectindex = 0 Then
                ' Only an exactly empty text counts as missing, so a value of spaces passes this
                ' check.
                If grp_subcontractor.Controls("txt_subcontractor_construction_" & itemNumber).Text = "" Then
                    checkSubcontractor += "工事名が入力されていません。" & vbCrLf
                End If


                '業種選択の場合
            ElseIf selectindex = 1 Then


                ' For the trade field the combo text is tested, so both a chosen item and typed
                ' text count as input.
                If grp_subcontractor.Controls("cmb_subcontractor_gyousyu_" & itemNumber).Text = "" Then
                    checkSubcontractor += "業種が入力されていません。" & vbCrLf
                End If

                '施工業者選択の場合
            ElseIf selectindex = 2 Then

                If grp_subcontractor.Controls("cmb_subcontractor_trader_" & itemNumber).Text = "" Then
                    checkSubcontractor += "施工業者が入力されていません。" & vbCrLf
                End If

                '施工担当者選択の場合
            ElseIf selectindex = 3 Then

                If grp_subcontractor.Controls("txt_subcontractor_person_" & itemNumber).Text = "" Then
                    checkSubcontractor += "施工担当者が入力されていません。" & vbCrLf
                End If

                '上付き電話番号選択の場合
            ElseIf selectindex = 4 Then

                ' The phone check looks at the same top-phone text box that setSubcontractorCond
                ' reads.
                If grp_subcontractor.Controls("txt_subcontractor_phone_top_" & itemNumber).Text = "" Then
                    checkSubcontractor += "電話番号が入力されていません。" & vbCrLf
                End If
            End If
        Catch ex As Exception
            ' Failures are logged and shown as error 90001, and then the program ends.
            Dim writeLog As New clsLog()
            writeLog.outErrLog(ex.Message & vbCrLf & ex.StackTrace)
            ErrMsgDialog_2(getErrMsg("90001", ex))
            End
        End Try
    End Function

    ''' <summary>
    ''' 【関数名】chk_diagnosis1_CheckedChanged
    ''' 【処理概要】診断項目1のチェックマーク操作に対する処理
    ''' 【引数】なし
    ''' 【戻り値】なし
    ''' 【機能説明】診断項目コントロールをチェックマークが選択された場合にイネーブルにする
    ''' 【備考】
    ''' </summary>
    ''' <remarks>
    ''' <para>作成情報：2010/02/08</para>
    ''' <para>改訂情報：</para>
    ''' </remarks>
    Private Sub chk_diagnosis1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chk_diagnosis1.CheckedChanged
        ' The field combo, the operator combo and, through setDiagnosisItemEnable, every value
        ' control of row 1 follow the checkbox. setDiagnosisCondition reads the same Checked flag,
        ' so an unchecked row adds nothing.
        cmb_diagnosis1.Enabled = chk_diagnosis1.Checked
        cmb_diagnosis_Condition1.Enabled = chk_diagnosis1.Checked
        Call setDiagnosisItemEnable(1, chk_diagnosis1.Checked)
    End Sub


    ''' <summary>
    ''' 【関数名】cmb_diagnosis1_SelectionChangeCommitted
    ''' 【処理概要】診断項目1選択時の処理
    ''' 【引数】なし
    ''' 【戻り値】なし
    ''' 【機能説明】診断検索項目1の項目を設定する
    ''' 【備考】
    ''' </summary>
    ''' <remarks>
    ''' <para>作成情報：2010/02/08</para>
    ''' <para>改訂情報：</para>
    ''' </remarks>
    Private Sub cmb_diagnosis1_SelectionChangeCommitted(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmb_diagnosis1.SelectionChangeCommitted
        ' SelectionChangeCommitted fires on a user choice but not when SelectedIndex is set in
        ' code, so setting the index programmatically does not rebuild the row.
        Call setDiagnosisitems(1, cmb_diagnosis1.SelectedIndex)
    End Sub

    ''' <summary>
    ''' 【関数名】setDiagnosisItemVisible
    ''' 【処理概要】診断項目コントロールのアクティブ状態を設定する
    ''' 【引数】(In)    itemNumber   ：項目番号
    '''        (In)    value       ：表示状態値
    ''' 【戻り値】なし
    ''' 【機能説明】診断項目コントロールのアクティブ状態を設定する
    ''' 【備考】
    ''' </summary>
    ''' <remarks>
    ''' <para>作成情報：2010/02/09</para>
    ''' <para>改訂情報：</para>
    ''' </remarks>
    Private Sub setDiagnosisItemVisible(ByVal itemNumber As Integer, ByVal value As Boolean)
        Try
            ' As in setSubcontractoritems, only row 1 is processed and higher numbers return
            ' without change.
            If itemNumber > 1 Then  '現在は1項目しか対応していないのでそれ以外は作業しない
                Exit Sub
            End If

            ' The date is split into year, month and day combos, each with its own label, and all
            ' six share one visibility value.
            grp_diagnosis.Controls("cmb_diagnosis_year_" & itemNumber).Visible = value
            grp_diagnosis.Controls("lbl_diagnosis_year_" & itemNumber).Visible = value
            grp_diagnosis.Controls("cmb_diagnosis_month_" & itemNumber).Visible = value
            grp_diagnosis.Controls("lbl_diagnosis_month_" & itemNumber).Visible = value
            grp_diagnosis.Controls("cmb_diagnosis_day_" & itemNumber).Visible = value
            grp_diagnosis.Controls("lbl_diagnosis_day_" & itemNumber).Visible = value

            grp_diagnosis.Controls("cmb_diagnosis_person_" & itemNumber).Visible = value
            grp_diagnosis.Controls("cmb_diagnosis_div1_" & itemNumber).Visible = value
            grp_diagnosis.Controls("cmb_diagnosis_div2_" & itemNumber).Visible = value
            ' The birthday text box is the text that setDiagnosisCondition shows as the value when
            ' field index 0 is chosen.
            grp_diagnosis.Controls("txt_diagnosis_birthday_" & itemNumber).Visible = value

            If itemNumber = 1 Then
                grp_diagnosis.Controls("btn_diagnosis_" & itemNumber).Visible = value
            End If

        Catch ex As Exception
            Dim writeLog As New clsLog()
            writeLog.outErrLog(ex.Message & vbCrLf & ex.StackTrace)
            ErrMsgDialog_2(getErrMsg("90001", ex))
            End
        End Try
    End Sub

    ''' <summary>
    ''' 【関数名】setDiagnosisItemEnable
    ''' 【処理概要】診断項目コントロールのアクティブ状態を設定する
    ''' 【引数】(In)    itemNumber   ：項目番号
    '''        (In)    value       ：表示状態値
    ''' 【戻り値】なし
    ''' 【機能説明】診断項目コントロールのアクティブ状態を設定する
    ''' 【備考】
    ''' </summary>
    ''' <remarks>
    ''' <para>作成情報：2010/02/09</para>
    ''' <para>改訂情報：</para>
    ''' </remarks>
    Private Sub setDiagnosisItemEnable(ByVal itemNumber As Integer, ByVal value As Boolean)
        Try
            If itemNumber > 1 Then  '現在は1項目しか対応していないのでそれ以外は作業しない
                Exit Sub
            End If

            ' The controls changed here are the same set that setDiagnosisItemVisible shows and
            ' hides, so enabling and visibility stay in step.
            grp_diagnosis.Controls("cmb_diagnosis_year_" & itemNumber).Enabled = value
            grp_diagnosis.Controls("lbl_diagnosis_year_" & itemNumber).Enabled = value
            grp_diagnosis.Controls("cmb_diagnosis_month_" & itemNumber).Enabled = value
            grp_diagnosis.Controls("lbl_diagnosis_month_" & itemNumber).Enabled = value
            grp_diagnosis.Controls("cmb_diagnosis_day_" & itemNumber).Enabled = value
            grp_diagnosis.Controls("lbl_diagnosis_day_" & itemNumber).Enabled = value
            grp_diagnosis.Controls("cmb_diagnosis_person_" & itemNumber).Enabled = value
            grp_diagnosis.Controls("cmb_diagnosis_div1_" & itemNumber).Enabled = value
            grp_diagnosis.Controls("cmb_diagnosis_div2_" & itemNumber).Enabled = value
            grp_diagnosis.Controls("txt_diagnosis_birthday_" & itemNumber).Enabled = value

            If itemNumber = 1 Then
                grp_diagnosis.Controls("btn_diagnosis_" & itemNumber).Enabled = value
            End If

        Catch ex As Exception
            Dim writeLog As New clsLog()
            writeLog.outErrLog(ex.Message & vbCrLf & ex.StackTrace)
            ErrMsgDialog_2(getErrMsg("90001", ex))
            End
        End Try
    End Sub

    ''' <summary>
    ''' 【関数名】setDiagnosisCondition
    ''' 【処理概要】診断検索条件をセットする
    ''' 【引数】なし
    ''' 【戻り値】なし
    ''' 【機能説明】診断検索条件をセットする
    ''' 【備考】
    ''' </summary>
    ''' <remarks>
    ''' <para>作成情報：2009/02/09</para>
    ''' <para>改訂情報：2010/03/06 add</para>
    ''' </remarks>
    Private Sub setDiagnosisCondition()
        Try
            Dim conditionItem1 As String
            Dim searchSQL1 As String
            Dim searchItemName1 As String
            'クリア処理
            conditionItem1 = ""
            searchSQL1 = ""
            searchItemName1 = ""

            ' Nothing is added unless the diagnosis checkbox is ticked.
            If chk_diagnosis1.Checked Then

                ' Field index 0 is built by setDiagnosisCondRange without an operator. Its summary
                ' shows the birthday text box instead of the operator label.
                Select Case cmb_diagnosis1.SelectedIndex
                    Case 0
                        Call setDiagnosisCondRange(cmb_diagnosis1.SelectedIndex, conditionItem1, searchSQL1)
                        searchItemName1 = "診断情報：【" & cmb_diagnosis1.Text & "】" & txt_diagnosis_birthday_1.Text & vbCrLf
                    Case Else
                        ' Every other field goes through setDiagnosisCond with row 1, the field
                        ' index and the operator index. conditionItem1 comes back filled and is
                        ' used in the summary line.
                        Call setDiagnosisCond(1, cmb_diagnosis1.SelectedIndex, cmb_diagnosis_Condition1.SelectedIndex, conditionItem1, searchSQL1)
                        ' Example summary line: "診断情報：【" + field text + "】" + conditionItem1 +
                        ' operator text + CRLF.
                        searchItemName1 = "診断情報：【" & cmb_diagnosis1.Text & "】" & conditionItem1 & cmb_diagnosis_Condition1.Text & vbCrLf
                End Select

                ' InStr returns 0 when the text is absent, so a summary line already in the list
                ' is not added again. Adding the same condition twice therefore appends nothing
                ' the second time. The duplicate test uses only the summary text, not the SQL.
                If InStr(txt_SearchCondition.Text, searchItemName1) = 0 Then
                    txt_SearchCondition.Text = txt_SearchCondition.Text & searchItemName1
                    ' Each fragment is written on its own line, in step with its summary line, so
                    ' both boxes grow together.
                    txt_searchSQL.Text = txt_searchSQL.Text & searchSQL1 & vbCrLf
                End If

            End If

        Catch ex As Exception
            ' Errors are logged and shown as code 90001, and then the application ends.
            Dim writeLog As New clsLog()
            writeLog.outErrLog(ex.Message & vbCrLf & ex.StackTrace)
            ErrMsgDialog_2(getErrMsg("90001", ex))
            End
        End Try
    End Sub

End Class
