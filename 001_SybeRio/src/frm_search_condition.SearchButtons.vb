Partial Public Class frm_search_condition
    Inherits System.Windows.Forms.Form

#Region "検索条件ボタンクリック"
    ''' <summary>
    ''' Runs one category's condition in the current search mode. It validates first, calling checkX
    ''' with slot 1 and the category combo's index, and stops on any error text. The matching setX
    ''' call then writes txt_searchSQL. Finally the SQL, its display line and a negation flag are
    ''' recorded, and mCustomerIdList is updated from the query result and shown in lbl_rc_count. No
    ''' ID list update happens when mSearchMode is neither 1 nor 2.
    ''' </summary>
    Private Sub btn_all_search_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_customer_search.Click, btn_family_search.Click, btn_history_search.Click, btn_introducer_search.Click, btn_house_search.Click, btn_construction_search.Click, btn_subcontractor_search.Click, btn_diagnosis_search.Click, btn_appliance_search.Click, btn_pet_search.Click, btn_pet_search_2.Click
        Try
            Dim tmpString As String
            Dim tmpCtrlName As String
            Dim errMsg As String = ""
            ' The name is read late-bound from the Object sender and lowered, so both Select Case
            ' blocks compare against lowercase literals.
            tmpCtrlName = CStr(sender.name).ToLower

            Select Case tmpCtrlName
                Case "btn_customer_search"
                    'お客様
                    errMsg = errMsg & checkCommon(1, cmb_Common1.SelectedIndex)
                Case "btn_family_search"
                    'ご家族
                    errMsg = errMsg & checkFamily(1, cmb_Family1.SelectedIndex)
                Case "btn_history_search"
                    '履歴
                    errMsg = errMsg & checkHistory(1, cmb_history1.SelectedIndex)
                Case "btn_introducer_search"
                    '紹介者
                    errMsg = errMsg & checkIntroducer(1, cmb_introducer1.SelectedIndex)
                Case "btn_house_search"
                    '建物
                    errMsg = errMsg & checkHouse(1, cmb_House1.SelectedIndex)
                Case "btn_construction_search"
                    '施工
                    errMsg = errMsg & checkConstruction(1, cmb_construction1.SelectedIndex)
                Case "btn_subcontractor_search"
                    '協力業者
                    errMsg = errMsg & checkSubcontractor(1, cmb_subcontractor1.SelectedIndex)
                Case "btn_diagnosis_search"
                    '診断
                    errMsg = errMsg & checkDiagnosis(1, cmb_diagnosis1.SelectedIndex)
                Case "btn_appliance_search"
                    '機器
                    errMsg = errMsg & checkAppliance(1, cmb_appliance1.SelectedIndex)
                Case "btn_pet_search"
                    'ペット
                    If chk_pet1.Checked Then
                        ' The first pet condition is validated only while chk_pet1 is checked; the
                        ' other categories are validated regardless of their check boxes.
                        errMsg = errMsg & checkPets(1, cmb_pet1.SelectedIndex)
                    End If
                ' The second pet button has no validation step, so it goes straight to building
                ' its condition below.
                Case "btn_pet_search_2"
            End Select

            '入力チェックエラーあり
            If errMsg <> "" Then
                ' All category messages are concatenated into one dialog. Returning here leaves
                ' txt_searchSQL, the condition lists and the ID list untouched.
                Call ErrMsgDialog(errMsg)
                Exit Sub
            End If

            '検索条件の組み立て
            txt_searchSQL.Text = ""
            ' txt_searchSQL was cleared just before this, so the emptiness test below reflects
            ' only the set call chosen here.
            Select Case tmpCtrlName
                Case "btn_customer_search"
                    'お客様
                    Call setCommonCondition()
                Case "btn_family_search"
                    'ご家族
                    Call setFamilyCondition()
                Case "btn_history_search"
                    '履歴
                    Call setHistoryCondition()
                Case "btn_introducer_search"
                    '紹介者
                    Call setintroducerCondition()
                Case "btn_house_search"
                    '建物
                    Call setHouseCondition()
                Case "btn_construction_search"
                    '施工
                    Call setConstructionCondition()
                Case "btn_subcontractor_search"
                    '協力業者
                    Call setSubcontractorCondition()
                Case "btn_diagnosis_search"
                    '診断
                    Call setDiagnosisCondition()
                Case "btn_appliance_search"
                    '機器
                    Call setApplianceCondition()
                Case "btn_pet_search"
                    'ペット
                    Call setPetCondition(1)
                Case "btn_pet_search_2"
                    'ペット
                    Call setPetCondition(2)
            End Select

            '同一条件ならエラー
            If txt_searchSQL.Text = "" Then
                ' An empty txt_searchSQL after the set call is reported as a doubly set condition,
                ' and nothing is recorded or queried.
                Call ErrMsgDialog_2("同じ条件を2重に設定することはできません。")
                Exit Sub
            End If

            ' Mode 1 is set by btn_Search_Click (AND) and mode 2 by btn_Search_Or_Click (OR).
            If mSearchMode = 1 Then
                Dim tmpArray() As String
                Dim tmpCondition As String
                Dim NoExtractFlg As Boolean = False

                NoExtractFlg = False

                'AND検索
                tmpArray = Split(txt_SearchCondition.Text, vbCrLf)

                ' The three condition lists grow in step: the SQL, its display line, and "1" or
                ' "0" for a negative condition share one index. Split runs just before. When
                ' txt_SearchCondition ends in vbCrLf, as the header from btn_Search_Click does,
                ' the last element is empty and Length - 2 is the newest full line.
                mSearchConditionListEn.Add(txt_searchSQL.Text)
                mSearchConditionListJp.Add(tmpArray(tmpArray.Length - 2))
                ' Any display line ending in ない counts as negative, which covers 等しくない, 始まらない,
                ' 終わらない and 含まない. The second pet button is always recorded as "0".
                If tmpArray(tmpArray.Length - 2).EndsWith("ない") And tmpCtrlName <> "btn_pet_search_2" Then
                    mSearchConditionNoList.Add("1")
                    NoExtractFlg = True
                Else
                    mSearchConditionNoList.Add("0")
                    NoExtractFlg = False
                End If

                tmpString = txt_searchSQL.Text
                tmpCondition = ""
                ' A negative condition is queried in its positive form, and its matches are
                ' subtracted afterwards. For 等しくない the first "<>" is replaced by " = ". For the
                ' NOT LIKE endings the three letters NOT are cut out, so "A NOT LIKE 'x%'"
                ' (IndexOf 2, Right keeps Length − 5 characters) becomes "A  LIKE 'x%'" with a
                ' doubled space. Other lines pass through unchanged.
                If tmpArray(tmpArray.Length - 2).EndsWith("等しくない") And tmpCtrlName <> "btn_pet_search_2" And tmpCtrlName <> "btn_family_search" Then
                    '完全一致のもので、ご家族以外
                    tmpCondition = Strings.Left(tmpString, tmpString.IndexOf("<>")) & " = " & Strings.Right(tmpString, tmpString.Length - (tmpString.IndexOf("<>") + 2))
                ElseIf tmpArray(tmpArray.Length - 2).EndsWith("等しくない") And tmpCtrlName = "btn_family_search" Then
                    ' For the family category a "<>" is converted the same way; without one, the
                    ' SQL is taken to be two comparisons joined by " OR ".
                    If tmpString.IndexOf("<>") > -1 Then
                        '生年月日のてけとー
                        tmpCondition = Strings.Left(tmpString, tmpString.IndexOf("<>")) & " = " & Strings.Right(tmpString, tmpString.Length - (tmpString.IndexOf("<>") + 2))
                    Else
                        '生年月日
                        Dim tmpArray2() As String
                        tmpArray2 = Split(tmpString, " OR ")

                        ' Each half has its operator flipped and the halves are joined with AND,
                        ' so "c > v" becomes "c <= v" and "c < v" becomes "c >= v". Left stops one
                        ' character before the operator and Right resumes two after it, so each
                        ' half is expected to have one space on each side of a one-character
                        ' operator. An SQL with no " OR " leaves tmpArray2 with one element, and
                        ' index 1 then throws into the Catch below.
                        tmpCondition = Strings.Left(tmpArray2(0), tmpArray2(0).IndexOf(">") - 1) & " <= " & Strings.Right(tmpArray2(0), tmpArray2(0).Length - (tmpArray2(0).IndexOf(">") + 2)) & " AND " _
                                         & Strings.Left(tmpArray2(1), tmpArray2(1).IndexOf("<") - 1) & " >= " & Strings.Right(tmpArray2(1), tmpArray2(1).Length - (tmpArray2(1).IndexOf("<") + 2))

                    End If
                ElseIf tmpArray(tmpArray.Length - 2).EndsWith("始まらない") Then
                    '前方一致で始まらない
                    tmpCondition = Strings.Left(tmpString, tmpString.IndexOf("NOT LIKE")) & Strings.Right(tmpString, tmpString.Length - (tmpString.IndexOf("NOT LIKE") + 3))
                ElseIf tmpArray(tmpArray.Length - 2).EndsWith("終わらない") Then
                    '後方一致で終わらない
                    tmpCondition = Strings.Left(tmpString, tmpString.IndexOf("NOT LIKE")) & Strings.Right(tmpString, tmpString.Length - (tmpString.IndexOf("NOT LIKE") + 3))

                ElseIf tmpArray(tmpArray.Length - 2).EndsWith("含まない") Then
                    '部分一致で含まない
                    tmpCondition = Strings.Left(tmpString, tmpString.IndexOf("NOT LIKE")) & Strings.Right(tmpString, tmpString.Length - (tmpString.IndexOf("NOT LIKE") + 3))

                Else
                    tmpCondition = tmpString
                End If

                Dim NoExtractList As New ArrayList
                Dim dstSearchResult As DataSet

                ' More than three elements means at least one earlier condition line follows the
                ' header. The new result is then combined with mCustomerIdList instead of starting
                ' it.
                If tmpArray.Length > 3 Then
                    If NoExtractFlg Then
                        ' AND with a negative condition: the IDs returned for the positive form
                        ' are removed from the current list. What remains is the customers already
                        ' in the list that are not returned for this condition. The current list
                        ' is passed to the query as its second argument.
                        dstSearchResult = select_search_condition(tmpCondition, mCustomerIdList, False)

                        For Each searchRow As DataRow In dstSearchResult.Tables(0).Rows
                            If mCustomerIdList.Contains(CStr(searchRow("CUSTOMER_CD"))) = True Then
                                mCustomerIdList.Remove(CStr(searchRow("CUSTOMER_CD")))
                            End If
                        Next
                    Else
                        ' AND with a positive condition: the query is given the current list as
                        ' its second argument. The list is then cleared and rebuilt from the
                        ' returned rows, so it holds only what this query returned.
                        dstSearchResult = select_search_condition(tmpCondition, mCustomerIdList, False)
                        mCustomerIdList.Clear()
                        For Each searchRow As DataRow In dstSearchResult.Tables(0).Rows
                            If mCustomerIdList.Contains(CStr(searchRow("CUSTOMER_CD"))) = False Then
                                mCustomerIdList.Add(CStr(searchRow("CUSTOMER_CD")))
                            End If
                        Next
                    End If

                Else
                    If NoExtractFlg Then
                        ' For a first negative condition the base is every customer ID from
                        ' GetAllCustomerIdList, from which the matches of the positive form are
                        ' removed.
                        mCustomerIdList = GetAllCustomerIdList()
                        dstSearchResult = select_search_condition(tmpCondition, Nothing, False)

                        For Each searchRow As DataRow In dstSearchResult.Tables(0).Rows
                            If mCustomerIdList.Contains(CStr(searchRow("CUSTOMER_CD"))) = True Then
                                mCustomerIdList.Remove(CStr(searchRow("CUSTOMER_CD")))
                            End If
                        Next

                    Else

                        dstSearchResult = select_search_condition(tmpCondition, Nothing, False)
                        For Each searchRow As DataRow In dstSearchResult.Tables(0).Rows
                            If mCustomerIdList.Contains(CStr(searchRow("CUSTOMER_CD"))) = False Then
                                mCustomerIdList.Add(CStr(searchRow("CUSTOMER_CD")))
                            End If
                        Next
                    End If

                End If

                ' The Integer count is assigned to the Text property through an implicit
                ' conversion.
                lbl_rc_count.Text = mCustomerIdList.Count

            ElseIf mSearchMode = 2 Then

                ' OR mode repeats the recording and rewriting steps of mode 1; only the way IDs
                ' are combined differs.
                Dim tmpArray() As String
                Dim tmpCondition As String

                Dim tmpNoExtractFlg As Boolean = False

                'OR検索
                tmpNoExtractFlg = False

                tmpArray = Split(txt_SearchCondition.Text, vbCrLf)

                mSearchConditionListEn.Add(txt_searchSQL.Text)
                mSearchConditionListJp.Add(tmpArray(tmpArray.Length - 2))
                ' Same negation rule as in mode 1: a line ending in ない marks the condition as
                ' negative unless it comes from the second pet button.
                If tmpArray(tmpArray.Length - 2).EndsWith("ない") And tmpCtrlName <> "btn_pet_search_2" Then
                    mSearchConditionNoList.Add("1")
                    tmpNoExtractFlg = True
                Else
                    mSearchConditionNoList.Add("0")
                    tmpNoExtractFlg = False
                End If

                Dim dstSearchResult2 As DataSet
                Dim tmpString2 As String
                tmpString2 = txt_searchSQL.Text
                tmpCondition = ""
                If tmpArray(tmpArray.Length - 2).EndsWith("等しくない") And tmpCtrlName <> "btn_pet_search_2" And tmpCtrlName <> "btn_family_search" Then
                    '完全一致のもので、ご家族以外
                    tmpCondition = Strings.Left(tmpString2, tmpString2.IndexOf("<>")) & " = " & Strings.Right(tmpString2, tmpString2.Length - (tmpString2.IndexOf("<>") + 2))
                ElseIf tmpArray(tmpArray.Length - 2).EndsWith("等しくない") And tmpCtrlName = "btn_family_search" Then
                    If tmpString2.IndexOf("<>") > -1 Then
                        '生年月日のてけとー
                        tmpCondition = Strings.Left(tmpString2, tmpString2.IndexOf("<>")) & " = " & Strings.Right(tmpString2, tmpString2.Length - (tmpString2.IndexOf("<>") + 2))
                    Else
                        '生年月日
                        Dim tmpArray2() As String
                        tmpArray2 = Split(tmpString2, " OR ")

                        tmpCondition = Strings.Left(tmpArray2(0), tmpArray2(0).IndexOf(">") - 1) & " <= " & Strings.Right(tmpArray2(0), tmpArray2(0).Length - (tmpArray2(0).IndexOf(">") + 2)) & " AND " _
                                         & Strings.Left(tmpArray2(1), tmpArray2(1).IndexOf("<") - 1) & " >= " & Strings.Right(tmpArray2(1), tmpArray2(1).Length - (tmpArray2(1).IndexOf("<") + 2))

                    End If
                ElseIf tmpArray(tmpArray.Length - 2).EndsWith("始まらない") Then
                    '前方一致で始まらない
                    tmpCondition = Strings.Left(tmpString2, tmpString2.IndexOf("NOT LIKE")) & Strings.Right(tmpString2, tmpString2.Length - (tmpString2.IndexOf("NOT LIKE") + 3))
                ElseIf tmpArray(tmpArray.Length - 2).EndsWith("終わらない") Then
                    '後方一致で終わらない
                    tmpCondition = Strings.Left(tmpString2, tmpString2.IndexOf("NOT LIKE")) & Strings.Right(tmpString2, tmpString2.Length - (tmpString2.IndexOf("NOT LIKE") + 3))

                ElseIf tmpArray(tmpArray.Length - 2).EndsWith("含まない") Then
                    '部分一致で含まない
                    tmpCondition = Strings.Left(tmpString2, tmpString2.IndexOf("NOT LIKE")) & Strings.Right(tmpString2, tmpString2.Length - (tmpString2.IndexOf("NOT LIKE") + 3))

                Else
                    tmpCondition = tmpString2
                End If

                Dim NoExtractList As New ArrayList
                If tmpArray.Length > 3 Then
                    If tmpNoExtractFlg Then
                        '含まない
                        Dim tmpCustomerIdList As ArrayList
                        ' OR with a negative condition: the complement (all customers minus the
                        ' matches of the positive form) is built in a separate list and then
                        ' merged, so existing IDs are kept. Every query in this mode passes
                        ' Nothing as the second argument, never the current list.
                        tmpCustomerIdList = GetAllCustomerIdList()
                        dstSearchResult2 = select_search_condition(tmpCondition, Nothing, False)

                        For Each searchRow As DataRow In dstSearchResult2.Tables(0).Rows
                            If tmpCustomerIdList.Contains(CStr(searchRow("CUSTOMER_CD"))) = True Then
                                tmpCustomerIdList.Remove(CStr(searchRow("CUSTOMER_CD")))
                            End If
                        Next

                        ' Only IDs not yet present are added, so the list stays free of
                        ' duplicates.
                        For Each tmpId As String In tmpCustomerIdList
                            If mCustomerIdList.Contains(tmpId) = False Then
                                mCustomerIdList.Add(tmpId)
                            End If
                        Next

                    Else

                        ' OR with a positive condition: returned IDs are added unless already
                        ' present, giving a union with the earlier results.
                        dstSearchResult2 = select_search_condition(tmpCondition, Nothing, False)
                        For Each searchRow As DataRow In dstSearchResult2.Tables(0).Rows
                            If mCustomerIdList.Contains(CStr(searchRow("CUSTOMER_CD"))) = False Then
                                mCustomerIdList.Add(CStr(searchRow("CUSTOMER_CD")))
                            End If
                        Next
                    End If
                Else
                    ' A first negative condition replaces the list with the complement, as in mode
                    ' 1.
                    If tmpNoExtractFlg Then
                        '含まない
                        mCustomerIdList = GetAllCustomerIdList()
                        dstSearchResult2 = select_search_condition(tmpCondition, Nothing, False)

                        For Each searchRow As DataRow In dstSearchResult2.Tables(0).Rows
                            If mCustomerIdList.Contains(CStr(searchRow("CUSTOMER_CD"))) = True Then
                                mCustomerIdList.Remove(CStr(searchRow("CUSTOMER_CD")))
                            End If
                        Next
                    Else

                        dstSearchResult2 = select_search_condition(tmpCondition, Nothing, False)
                        For Each searchRow As DataRow In dstSearchResult2.Tables(0).Rows
                            If mCustomerIdList.Contains(CStr(searchRow("CUSTOMER_CD"))) = False Then
                                mCustomerIdList.Add(CStr(searchRow("CUSTOMER_CD")))
                            End If
                        Next
                    End If

                End If

                lbl_rc_count.Text = mCustomerIdList.Count

            End If

        Catch ex As Exception
            'ログ出力
            Dim log As New clsLog
            ' The message and stack trace are logged before the dialog is shown.
            log.outErrLog(ex.Message & vbCrLf & ex.StackTrace)

            ' After the dialog, the End statement below terminates the whole application, not just
            ' this handler. The same holds in every Catch of this file.
            Call ErrMsgDialog_2(getErrMsg("90001", ex))
            End
        End Try
    End Sub
#End Region

#Region "検索条件追加"
    ''' <summary>
    ''' Validates every checked category with slot 1 and, when all pass, unchecks every check box.
    ''' No condition is built or queried here, and chk_pet2 is unchecked without being validated.
    ''' </summary>
    Private Sub btn_Add_Condition_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_Add_Condition.Click
        Try
            Dim errMsg As String = ""

            If chk_Common1.Checked Then
                'お客様
                errMsg = errMsg & checkCommon(1, cmb_Common1.SelectedIndex)
            End If
            If chk_Family1.Checked Then
                'ご家族
                errMsg = errMsg & checkFamily(1, cmb_Family1.SelectedIndex)
            End If
            If chk_introducer1.Checked Then
                '紹介者
                errMsg = errMsg & checkIntroducer(1, cmb_introducer1.SelectedIndex)
            End If
            If chk_history1.Checked Then
                '履歴
                errMsg = errMsg & checkHistory(1, cmb_history1.SelectedIndex)
            End If
            If chk_House1.Checked Then
                '建物
                errMsg = errMsg & checkHouse(1, cmb_House1.SelectedIndex)
            End If
            If chk_construction1.Checked Then
                '施工
                errMsg = errMsg & checkConstruction(1, cmb_construction1.SelectedIndex)
            End If
            If chk_appliance1.Checked Then
                '機器
                errMsg = errMsg & checkAppliance(1, cmb_appliance1.SelectedIndex)
            End If
            If chk_subcontractor1.Checked Then
                '協力業者
                errMsg = errMsg & checkSubcontractor(1, cmb_subcontractor1.SelectedIndex)
            End If
            If chk_diagnosis1.Checked Then
                '診断
                errMsg = errMsg & checkDiagnosis(1, cmb_diagnosis1.SelectedIndex)
            End If
            If chk_pet1.Checked Then
                'ペット
                errMsg = errMsg & checkPets(1, cmb_pet1.SelectedIndex)
            End If

            '入力チェックエラーあり
            If errMsg <> "" Then
                ' On any error the check boxes stay as they were.
                Call ErrMsgDialog(errMsg)
                Exit Sub
            End If

            ' Unchecking a checked box raises its CheckedChanged event; for chk_Common1 that
            ' disables its combos through chk_Common1_CheckedChanged.
            chk_Common1.Checked = False
            chk_Family1.Checked = False
            chk_introducer1.Checked = False
            chk_history1.Checked = False
            chk_House1.Checked = False
            chk_construction1.Checked = False
            chk_appliance1.Checked = False
            chk_subcontractor1.Checked = False
            chk_diagnosis1.Checked = False
            chk_pet1.Checked = False
            chk_pet2.Checked = False

        Catch ex As Exception
            'ログ出力
            Dim log As New clsLog
            log.outErrLog(ex.Message & vbCrLf & ex.StackTrace)

            Call ErrMsgDialog_2(getErrMsg("90001", ex))
            End
        End Try
    End Sub
#End Region

#Region "検索条件クリア"
    ''' <summary>
    ''' Resets every category to its first entry and clears the condition text, the SQL and the
    ''' count. It then ends the search mode through SetBtnSearchEnabled(False).
    ''' </summary>
    Private Sub btn_Clear_Condition_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_clear_condition.Click

        ' mInitFlg stays True for the whole combo reset and goes back to False before the text
        ' boxes are cleared.
        mInitFlg = True

        ' Setting SelectedIndex in code does not raise SelectionChangeCommitted, so each
        ' set...items call is made by hand right after its combo is reset.
        cmb_Common1.SelectedIndex = 0
        setCustomerItems(1, 0)
        cmb_Family1.SelectedIndex = 0
        setFamilyitems(1, 0)
        cmb_introducer1.SelectedIndex = 0
        setIntroduceritems(1, 0)
        cmb_history1.SelectedIndex = 0
        setHistoryitems(1, 0)
        cmb_House1.SelectedIndex = 0
        setHouseitems(1, 0)
        cmb_construction1.SelectedIndex = 0
        setConstructionitems(1, 0)
        cmb_appliance1.SelectedIndex = 0
        setApplianceitems(1, 0)
        cmb_subcontractor1.SelectedIndex = 0
        setSubcontractoritems(1, 0)
        cmb_diagnosis1.SelectedIndex = 0
        setDiagnosisitems(1, 0)
        cmb_pet1.SelectedIndex = 0
        setPetItems(1, 0)
        ' The second pet slot is reset through setPetItems(2, 0) without a combo of its own being
        ' set here.
        setPetItems(2, 0)

        mInitFlg = False

        txt_SearchCondition.Text = ""
        txt_searchSQL.Text = ""

        lbl_rc_count.Text = ""

        ' This also clears mCustomerIdList and two of the condition lists and sets mSearchMode to
        ' 0.
        SetBtnSearchEnabled(False)

    End Sub
#End Region
#Region "検索ボタン利用可否"
    ''' <summary>
    ''' Switches the form between the condition-entry state and the idle state. True enables the
    ''' category buttons, clear and to_view, checks every category box and disables both search-mode
    ''' buttons. False does the opposite and also ends the mode.
    ''' </summary>
    Private Sub SetBtnSearchEnabled(ByVal IsEnabled As Boolean)

        btn_customer_search.Enabled = IsEnabled
        btn_family_search.Enabled = IsEnabled
        btn_introducer_search.Enabled = IsEnabled
        btn_history_search.Enabled = IsEnabled
        btn_house_search.Enabled = IsEnabled
        btn_construction_search.Enabled = IsEnabled
        btn_appliance_search.Enabled = IsEnabled
        btn_subcontractor_search.Enabled = IsEnabled
        btn_diagnosis_search.Enabled = IsEnabled
        btn_pet_search.Enabled = IsEnabled
        btn_pet_search_2.Enabled = IsEnabled
        btn_clear_condition.Enabled = IsEnabled
        btn_to_view.Enabled = IsEnabled
        ' The two mode buttons take the inverse of the rest. Within this file, a new AND or OR
        ' search can start once btn_Clear_Condition_Click has called this with False.
        btn_Search_Or.Enabled = Not IsEnabled
        btn_Search.Enabled = Not IsEnabled

        ' Each check box that changes raises its CheckedChanged handler; for chk_Common1 that
        ' enables or disables its combos and item controls.
        chk_Common1.Checked = IsEnabled
        chk_Family1.Checked = IsEnabled
        chk_introducer1.Checked = IsEnabled
        chk_history1.Checked = IsEnabled
        chk_House1.Checked = IsEnabled
        chk_construction1.Checked = IsEnabled
        chk_appliance1.Checked = IsEnabled
        chk_subcontractor1.Checked = IsEnabled
        chk_diagnosis1.Checked = IsEnabled
        chk_pet1.Checked = IsEnabled
        chk_pet2.Checked = IsEnabled


        ' mSearchConditionNoList is not cleared here; btn_Search_Click and btn_Search_Or_Click
        ' clear it along with the other lists when a mode starts.
        If IsEnabled = False Then
            mSearchMode = 0
            mCustomerIdList.Clear()

            mSearchConditionListEn.Clear()
            mSearchConditionListJp.Clear()
        End If

    End Sub
#End Region

#Region "検索ボタンクリック"
    ''' <summary>
    ''' Starts an AND search: mode 1, empty ID and condition lists, entry controls enabled, and a
    ''' header line in txt_SearchCondition.
    ''' </summary>
    Private Sub btn_Search_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_Search.Click
        Try

            mSearchMode = 1
            mCustomerIdList.Clear()
            mSearchConditionListEn.Clear()
            mSearchConditionListJp.Clear()
            mSearchConditionNoList.Clear()
            SetBtnSearchEnabled(True)

            ' The trailing vbCrLf makes Split return two elements for the header alone. If each
            ' condition line also ends in vbCrLf, the first condition gives three, and Length > 3
            ' in btn_all_search_Click marks every later one.
            txt_SearchCondition.Text = "すべての条件を満たして検索" + vbCrLf

        Catch ex As Exception
            'ログ出力
            Dim log As New clsLog
            log.outErrLog(ex.Message & vbCrLf & ex.StackTrace)

            Call ErrMsgDialog_2(getErrMsg("90001", ex))
            End
        End Try
    End Sub
#End Region

#Region "OR検索ボタンクリック"
    ''' <summary>
    ''' Starts an OR search the same way, with mode 2 and its own header line.
    ''' </summary>
    Private Sub btn_Search_Or_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_Search_Or.Click
        Try

            mSearchMode = 2
            mCustomerIdList.Clear()
            mSearchConditionListEn.Clear()
            mSearchConditionListJp.Clear()
            mSearchConditionNoList.Clear()
            SetBtnSearchEnabled(True)

            txt_SearchCondition.Text = "いずれかの条件を満たして検索" + vbCrLf

        Catch ex As Exception
            'ログ出力
            Dim log As New clsLog
            log.outErrLog(ex.Message & vbCrLf & ex.StackTrace)

            Call ErrMsgDialog_2(getErrMsg("90001", ex))
            End
        End Try
    End Sub
#End Region

#Region "共通項目チェックイベント"
    ''' <summary>
    ''' The combo pair and the category's item controls follow the check box, through
    ''' setCommonItemEnable with slot 1.
    ''' </summary>
    Private Sub chk_Common1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chk_Common1.CheckedChanged
        cmb_Common1.Enabled = chk_Common1.Checked
        cmb_Common_Condition1.Enabled = chk_Common1.Checked

        setCommonItemEnable(1, chk_Common1.Checked)
    End Sub
#End Region

#Region "共通項目選択イベント"
    ''' <summary>
    ''' This event fires only on a user selection, which is why btn_Clear_Condition_Click calls
    ''' setCustomerItems itself after setting SelectedIndex.
    ''' </summary>
    Private Sub cmb_Common1_SelectionChangeCommitted(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmb_Common1.SelectionChangeCommitted
        setCustomerItems(1, cmb_Common1.SelectedIndex)
    End Sub
#End Region
End Class
