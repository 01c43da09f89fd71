' Drives the diagnosis part of a search-condition form. The form has four rows, and each row has a
' field combo (date, person or class pair), a condition combo and per-row value controls found by
' name inside grp_diagnosis. When a row's field selection is committed, setDiagnosisitems refills
' that row's condition list and shows and positions only the matching value controls.
' setDiagnosisCondition later walks the checked rows and asks setDiagnosisCond for a display
' string and an SQL AND fragment on the dia alias. It appends both to the summary and SQL text
' boxes unless the same display line is already there. The index order of the condition lists
' built in setDiagnosisitems must stay in step with the index tests in setDiagnosisCond, and every
' method answers an exception by logging it, showing a message and ending the application.
Partial Public Class frm_search_condition_backup
    Inherits System.Windows.Forms.Form

    '診断情報コンボボックスの変更データ選択イベント
#Region "cmb_diagnosis_changeCommited"
    ''' <summary>
    ''' Each of the four field combos passes its own row number and new index to setDiagnosisitems;
    ''' SelectionChangeCommitted is raised for user selections, not when code assigns SelectedIndex,
    ''' so programmatic changes do not rebuild the row.
    ''' </summary>
    Private Sub cmb_diagnosis1_SelectionChangeCommitted(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmb_diagnosis1.SelectionChangeCommitted
        setDiagnosisitems(1, cmb_diagnosis1.SelectedIndex)
    End Sub

    Private Sub cmb_diagnosis2_SelectionChangeCommitted(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmb_diagnosis2.SelectionChangeCommitted
        setDiagnosisitems(2, cmb_diagnosis2.SelectedIndex)


    End Sub


    Private Sub cmb_diagnosis3_SelectionChangeCommitted(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmb_diagnosis3.SelectionChangeCommitted
        setDiagnosisitems(3, cmb_diagnosis3.SelectedIndex)


    End Sub

    Private Sub cmb_diagnosis4_SelectionChangeCommitted(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmb_diagnosis4.SelectionChangeCommitted
        setDiagnosisitems(4, cmb_diagnosis4.SelectedIndex)


    End Sub
#End Region
    '診断情報を隠れる	
    '引数：itemNumber(対象number)|value(表示)
    Private Sub setDiagnosisItemVisible(ByVal itemNumber As Integer, ByVal value As Boolean)
        ' Looks each control up by its name plus the row number; an itemNumber with no matching
        ' controls returns Nothing, the property access throws, and the catch ends the program.
        Try

            grp_diagnosis.Controls("cmb_diagnosis_year_" & itemNumber).Visible = value
            grp_diagnosis.Controls("lbl_diagnosis_year_" & itemNumber).Visible = value
            grp_diagnosis.Controls("cmb_diagnosis_month_" & itemNumber).Visible = value
            grp_diagnosis.Controls("lbl_diagnosis_month_" & itemNumber).Visible = value
            grp_diagnosis.Controls("cmb_diagnosis_day_" & itemNumber).Visible = value
            grp_diagnosis.Controls("lbl_diagnosis_day_" & itemNumber).Visible = value
            grp_diagnosis.Controls("cmb_diagnosis_person_" & itemNumber).Visible = value
            grp_diagnosis.Controls("cmb_diagnosis_div1_" & itemNumber).Visible = value
            grp_diagnosis.Controls("cmb_diagnosis_div2_" & itemNumber).Visible = value

        Catch ex As Exception
            Dim clasLog As New clsLog
            clasLog.outErrLog(ex.Message & vbCrLf & ex.StackTrace)

            ' getErrMsg builds the message for code 90001 from the exception, and the End that
            ' follows stops the process instead of returning to the form.
            ErrMsgDialog_2(getErrMsg("90001", ex))
            End
        End Try
    End Sub

    ''' <summary>
    ''' Same name lookup as setDiagnosisItemVisible but toggles Enabled, so the controls keep their
    ''' place and text while greyed out.
    ''' </summary>
    Private Sub setDiagnosisItemEnable(ByVal itemNumber As Integer, ByVal value As Boolean)
        Try

            grp_diagnosis.Controls("cmb_diagnosis_year_" & itemNumber).Enabled = value
            grp_diagnosis.Controls("lbl_diagnosis_year_" & itemNumber).Enabled = value
            grp_diagnosis.Controls("cmb_diagnosis_month_" & itemNumber).Enabled = value
            grp_diagnosis.Controls("lbl_diagnosis_month_" & itemNumber).Enabled = value
            grp_diagnosis.Controls("cmb_diagnosis_day_" & itemNumber).Enabled = value
            grp_diagnosis.Controls("lbl_diagnosis_day_" & itemNumber).Enabled = value
            grp_diagnosis.Controls("cmb_diagnosis_person_" & itemNumber).Enabled = value
            grp_diagnosis.Controls("cmb_diagnosis_div1_" & itemNumber).Enabled = value
            grp_diagnosis.Controls("cmb_diagnosis_div2_" & itemNumber).Enabled = value

        Catch ex As Exception
            Dim clasLog As New clsLog
            clasLog.outErrLog(ex.Message & vbCrLf & ex.StackTrace)

            ErrMsgDialog_2(getErrMsg("90001", ex))
            End
        End Try
    End Sub

    '診断情報の条件を設定します
    Private Sub setDiagnosisCondition()
        Try
            ' wkStr and condValue are filled through ByRef by setDiagnosisCond and are not cleared
            ' between rows, so anything a call leaves unassigned carries over from the previous
            ' checked row; rows are processed in order 1 to 4, and unchecked rows add nothing.
            Dim wkStr As String = ""        '検索条件情報に入力します
            Dim condValue As String = ""    '検索内容を入力します
            Dim viewValue As String = ""    '画面に表示する内容を入力します
            Dim wkcondStr() As String       '検索内容を結合します

            If (chk_diagnosis1.Checked = True) Then
                setDiagnosisCond(1, cmb_diagnosis1.SelectedIndex, cmb_diagnosis_Condition1.SelectedIndex, wkStr, condValue)
                ' The display line is a fixed label, the field name, the value text, the condition
                ' text and a line break; for example a person row with value X and condition を含む
                ' gives 診断情報：, the field text, then Xを含む and CrLf.
                wkcondStr = {"診断情報：", cmb_diagnosis1.Text, wkStr, cmb_diagnosis_Condition1.Text, vbCrLf}
                viewValue = String.Concat(wkcondStr)
                ' Duplicate guard: when this exact display line already appears in the summary,
                ' neither the line nor its SQL is appended, so repeating a condition does not add
                ' its clause twice; the test is a substring search on the whole summary text.
                If (InStr(txt_SearchCondition.Text, viewValue) = 0) Then
                    txt_SearchCondition.Text = txt_SearchCondition.Text & viewValue
                    ' Every fragment starts with AND and goes on its own line, so the accumulated
                    ' text only works after some preceding condition.
                    txt_searchSQL.Text = txt_searchSQL.Text & condValue & vbCrLf
                End If
            End If
            If (chk_diagnosis2.Checked = True) Then
                setDiagnosisCond(2, cmb_diagnosis2.SelectedIndex, cmb_diagnosis_Condition2.SelectedIndex, wkStr, condValue)
                wkcondStr = {"診断情報：", cmb_diagnosis2.Text, wkStr, cmb_diagnosis_Condition2.Text, vbCrLf}
                viewValue = String.Concat(wkcondStr)
                If (InStr(txt_SearchCondition.Text, viewValue) = 0) Then
                    txt_SearchCondition.Text = txt_SearchCondition.Text & viewValue
                    txt_searchSQL.Text = txt_searchSQL.Text & condValue & vbCrLf
                End If
            End If
            If (chk_diagnosis3.Checked = True) Then
                setDiagnosisCond(3, cmb_diagnosis3.SelectedIndex, cmb_diagnosis_Condition3.SelectedIndex, wkStr, condValue)
                wkcondStr = {"診断情報：", cmb_diagnosis3.Text, wkStr, cmb_diagnosis_Condition3.Text, vbCrLf}
                viewValue = String.Concat(wkcondStr)
                If (InStr(txt_SearchCondition.Text, viewValue) = 0) Then
                    txt_SearchCondition.Text = txt_SearchCondition.Text & viewValue
                    txt_searchSQL.Text = txt_searchSQL.Text & condValue & vbCrLf
                End If
            End If
            If (chk_diagnosis4.Checked = True) Then
                setDiagnosisCond(4, cmb_diagnosis4.SelectedIndex, cmb_diagnosis_Condition4.SelectedIndex, wkStr, condValue)
                wkcondStr = {"診断情報：", cmb_diagnosis4.Text, wkStr, cmb_diagnosis_Condition4.Text, vbCrLf}
                viewValue = String.Concat(wkcondStr)
                If (InStr(txt_SearchCondition.Text, viewValue) = 0) Then
                    txt_SearchCondition.Text = txt_SearchCondition.Text & viewValue
                    txt_searchSQL.Text = txt_searchSQL.Text & condValue & vbCrLf
                End If
            End If

        Catch ex As Exception
            Dim clasLog As New clsLog
            clasLog.outErrLog(ex.Message & vbCrLf & ex.StackTrace)

            ErrMsgDialog_2(getErrMsg("90001", ex))
            End
        End Try
    End Sub

    '診断情報の条件を設定します
    Private Function setDiagnosisCond(ByVal itemNumber As Integer, ByVal selectindex As Integer, ByVal conditionindex As String, ByRef inputValue As String, ByRef searchSQL As String) As String
        ' The function result is "" on every path; the real outputs are inputValue (display text)
        ' and searchSQL (the AND fragment), both ByRef. selectindex picks the field (0 date, 1
        ' person, 2 class pair), and conditionindex is the position in the list setDiagnosisitems
        ' built for that field, compared numerically.
        Try
            setDiagnosisCond = ""
            If (selectindex = 0) Then
                Dim year As String = grp_diagnosis.Controls("cmb_diagnosis_year_" & itemNumber).Text
                Dim month As String = grp_diagnosis.Controls("cmb_diagnosis_month_" & itemNumber).Text
                Dim day As String = grp_diagnosis.Controls("cmb_diagnosis_day_" & itemNumber).Text
                ' getSearchType receives the three date texts, returns a type code and sets
                ' inputValue, which the SQL below compares against; the display text built after
                ' the SQL pairs 6 with year-month-day, 4 year-month, 5 month-day, 1 year, 2 month
                ' and 3 day.
                Dim seltype As Integer = getSearchType(year, month, day, inputValue)
                If (conditionindex = 0) Then
                    '日付入力
                    Select Case (seltype)
                        Case 6
                            searchSQL = " AND dia.DIAGNOSIS_DATE = '" & escapeStr(inputValue) & "'"
                        Case 4
                            ' Style 111 renders the date as yyyy/mm/dd, and SQL Server's SUBSTRING
                            ' from position 0 with length 8 yields the first 7 characters,
                            ' yyyy/mm, so year-month is compared as text.
                            searchSQL = " AND SUBSTRING(CONVERT(VARCHAR(100),dia.DIAGNOSIS_DATE,111),0,8) = '" & escapeStr(inputValue) & "' "
                        Case 5
                            ' SUBSTRING from position 6 for 5 characters takes mm/dd out of
                            ' yyyy/mm/dd, so a month-day match ignores the year.
                            searchSQL = " AND SUBSTRING(CONVERT(VARCHAR(100),dia.DIAGNOSIS_DATE,111),6,5) = '" & escapeStr(inputValue) & "' "
                        Case 1
                            searchSQL = " AND YEAR(dia.DIAGNOSIS_DATE) = '" & escapeStr(inputValue) & "' "
                        Case 2
                            ' MONTH and DAY return integers, so the value goes through CInt,
                            ' turning a zero-padded 04 into 4; non-numeric text makes CInt throw
                            ' and ends in the catch.
                            searchSQL = " AND MONTH(dia.DIAGNOSIS_DATE) = '" & CInt(inputValue) & "' "
                        Case 3
                            searchSQL = " AND DAY(dia.DIAGNOSIS_DATE) = '" & CInt(inputValue) & "' "
                    End Select

                ElseIf (conditionindex = 1) Then
                    '日付入力
                    Select Case (seltype)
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
                ElseIf (conditionindex = 2) Then
                    '日付入力
                    Select Case (seltype)
                        ' The before (より前) and after (より後) conditions cover only codes 6, 4 and 1;
                        ' for codes 5, 2 and 3 nothing is assigned, and searchSQL keeps the value
                        ' it was passed in with.
                        Case 6
                            searchSQL = " AND dia.DIAGNOSIS_DATE < '" & escapeStr(inputValue) & "'"
                        Case 4
                            searchSQL = " AND SUBSTRING(CONVERT(VARCHAR(100),dia.DIAGNOSIS_DATE,111),0,8) < '" & escapeStr(inputValue) & "' "
                        Case 1
                            searchSQL = " AND YEAR(dia.DIAGNOSIS_DATE) < '" & escapeStr(inputValue) & "' "
                    End Select
                ElseIf (conditionindex = 3) Then
                    '日付入力
                    Select Case (seltype)
                        Case 6
                            searchSQL = " AND dia.DIAGNOSIS_DATE > '" & escapeStr(inputValue) & "'"
                        Case 4
                            searchSQL = " AND SUBSTRING(CONVERT(VARCHAR(100),dia.DIAGNOSIS_DATE,111),0,8) > '" & escapeStr(inputValue) & "' "
                        Case 1
                            searchSQL = " AND YEAR(dia.DIAGNOSIS_DATE) > '" & escapeStr(inputValue) & "' "
                    End Select
                End If
                ' Runs after the SQL is built because it overwrites inputValue, the value the SQL
                ' just used, with display text; for example code 4 with year text Y and month text
                ' M gives Y年M月.
                Select Case (seltype)
                    Case 6
                        '年月日
                        inputValue = year & "年" & month & "月" & day & "日"
                    Case 4
                        '年月
                        inputValue = year & "年" & month & "月"
                    Case 5
                        '月日
                        inputValue = month & "月" & day & "日"
                    Case 1
                        '年
                        inputValue = year & "年"
                    Case 2
                        '月
                        inputValue = month & "月"
                    Case 3
                        '日
                        inputValue = day & "日"
                End Select
            ElseIf (selectindex = 1) Then
                ' The eight person conditions follow the list order: contains, not contains,
                ' equals, not equals, starts with, not starts with, ends with, not ends with. LIKE
                ' patterns pass the value through escapeStrForLikeSearch and name # as the escape
                ' character, while equality uses escapeStr.
                inputValue = grp_diagnosis.Controls("cmb_diagnosis_person_" & itemNumber).Text
                If (conditionindex = 0) Then
                    searchSQL = " AND dia.DIAGNOSIS_PERSON LIKE '%" & escapeStrForLikeSearch(inputValue) & "%' ESCAPE '#'"
                ElseIf (conditionindex = 1) Then
                    searchSQL = " AND dia.DIAGNOSIS_PERSON NOT LIKE '%" & escapeStrForLikeSearch(inputValue) & "%' ESCAPE '#'"
                ElseIf (conditionindex = 2) Then
                    searchSQL = " AND dia.DIAGNOSIS_PERSON = '" & escapeStr(inputValue) & "'"
                ElseIf (conditionindex = 3) Then
                    searchSQL = " AND dia.DIAGNOSIS_PERSON <> '" & escapeStr(inputValue) & "'"
                ElseIf (conditionindex = 4) Then
                    searchSQL = " AND dia.DIAGNOSIS_PERSON LIKE '" & escapeStrForLikeSearch(inputValue) & "%' ESCAPE '#'"
                ElseIf (conditionindex = 5) Then
                    searchSQL = " AND dia.DIAGNOSIS_PERSON NOT LIKE '" & escapeStrForLikeSearch(inputValue) & "%' ESCAPE '#'"
                ElseIf (conditionindex = 6) Then
                    searchSQL = " AND dia.DIAGNOSIS_PERSON LIKE '%" & escapeStrForLikeSearch(inputValue) & "' ESCAPE '#'"
                ElseIf (conditionindex = 7) Then
                    searchSQL = " AND dia.DIAGNOSIS_PERSON NOT LIKE '%" & escapeStrForLikeSearch(inputValue) & "' ESCAPE '#'"
                End If
            ElseIf (selectindex = 2) Then
                ' One operator governs both class columns. Condition 0 needs TOP_CLASS and
                ' BOTTOM_CLASS both equal, and condition 1 needs both different; for div1 A, div2
                ' B and condition 1 the fragment is AND dia.TOP_CLASS <> 'A' AND dia.BOTTOM_CLASS
                ' <> 'B', and the display text is AB.
                inputValue = grp_diagnosis.Controls("cmb_diagnosis_div1_" & itemNumber).Text
                If (conditionindex = 0) Then
                    searchSQL = " AND dia.TOP_CLASS = '" & escapeStr(inputValue) & "'"
                ElseIf (conditionindex = 1) Then
                    searchSQL = " AND dia.TOP_CLASS <> '" & escapeStr(inputValue) & "'"
                End If
                Dim value2 As String = grp_diagnosis.Controls("cmb_diagnosis_div2_" & itemNumber).Text
                inputValue = inputValue & value2
                If (conditionindex = 0) Then
                    searchSQL = searchSQL & " AND dia.BOTTOM_CLASS = '" & escapeStr(value2) & "'"
                ElseIf (conditionindex = 1) Then
                    searchSQL = searchSQL & " AND dia.BOTTOM_CLASS <> '" & escapeStr(value2) & "'"
                End If
            End If
            Return setDiagnosisCond


        Catch ex As Exception
            Dim clasLog As New clsLog
            clasLog.outErrLog(ex.Message & vbCrLf & ex.StackTrace)

            ErrMsgDialog_2(getErrMsg("90001", ex))
            End
        End Try
    End Function

    '診断情報項目を設定します
    Private Sub setDiagnosisitems(ByVal itemNumber As Integer, ByVal selectindex As Integer)
        ' Rebuilds one row after its field changes. It refills the condition combo in the index
        ' order setDiagnosisCond expects, hides all of the row's value controls, then positions,
        ' resets and shows only those for the chosen field. The row offsets 0, 23, 45 and 67 put
        ' the controls at Y = 16, 39, 61 and 83 inside grp_diagnosis.
        Try
            Dim cmb_condition As ComboBox
            Dim changeY As Integer

            Dim objPoint As New System.Drawing.Point(0, 0)

            If (itemNumber = 1) Then
                changeY = 0
            ElseIf (itemNumber = 2) Then
                changeY = 23
            ElseIf (itemNumber = 3) Then
                changeY = 45
            ElseIf (itemNumber = 4) Then
                changeY = 67
            End If

            cmb_condition = grp_diagnosis.Controls("cmb_diagnosis_Condition" & itemNumber)
            ' Clearing first keeps the list from growing on repeated selections, and selecting
            ' index 0 afterwards leaves a condition always chosen; a selectindex outside 0 to 2
            ' leaves the list empty and every value control hidden.
            cmb_condition.Items.Clear()
            If (selectindex = 0) Then
                cmb_condition.Items.Add("である")
                cmb_condition.Items.Add("でない")
                cmb_condition.Items.Add("より前")
                cmb_condition.Items.Add("より後")
                cmb_condition.SelectedIndex = 0

            ElseIf (selectindex = 2) Then
                cmb_condition.Items.Add("である")
                cmb_condition.Items.Add("でない")
                cmb_condition.SelectedIndex = 0
            ElseIf (selectindex = 1) Then
                cmb_condition.Items.Add("を含む")
                cmb_condition.Items.Add("を含まない")
                cmb_condition.Items.Add("である")
                cmb_condition.Items.Add("でない")
                cmb_condition.Items.Add("で始まる")
                cmb_condition.Items.Add("で始まらない")
                cmb_condition.Items.Add("で終わる")
                cmb_condition.Items.Add("で終わらない")
                cmb_condition.SelectedIndex = 0
            End If

            '隠れる
            setDiagnosisItemVisible(itemNumber, False)
            ' The date field lays out the year, month and day combos, each followed by its label,
            ' at fixed X positions from 126 to 287, preset to today's date.
            If (selectindex = 0) Then
                objPoint.X = 126
                objPoint.Y = 16 + changeY
                grp_diagnosis.Controls("cmb_diagnosis_year_" & itemNumber).Location = objPoint
                grp_diagnosis.Controls("cmb_diagnosis_year_" & itemNumber).Text = Now.Year
                grp_diagnosis.Controls("cmb_diagnosis_year_" & itemNumber).Visible = True
                objPoint.X = 174
                objPoint.Y = 16 + changeY
                grp_diagnosis.Controls("lbl_diagnosis_year_" & itemNumber).Location = objPoint
                grp_diagnosis.Controls("lbl_diagnosis_year_" & itemNumber).Visible = True
                objPoint.X = 190
                objPoint.Y = 16 + changeY
                grp_diagnosis.Controls("cmb_diagnosis_month_" & itemNumber).Location = objPoint
                ' Month and day are padded to two digits, so month 3 becomes 03 while 11 stays 11;
                ' the year is set as is.
                grp_diagnosis.Controls("cmb_diagnosis_month_" & itemNumber).Text = IIf(Now.Month < 10, "0" & Now.Month, Now.Month)
                grp_diagnosis.Controls("cmb_diagnosis_month_" & itemNumber).Visible = True
                objPoint.X = 230
                objPoint.Y = 16 + changeY
                grp_diagnosis.Controls("lbl_diagnosis_month_" & itemNumber).Location = objPoint
                grp_diagnosis.Controls("lbl_diagnosis_month_" & itemNumber).Visible = True
                objPoint.X = 247
                objPoint.Y = 16 + changeY
                grp_diagnosis.Controls("cmb_diagnosis_day_" & itemNumber).Location = objPoint
                grp_diagnosis.Controls("cmb_diagnosis_day_" & itemNumber).Text = IIf(Now.Day < 10, "0" & Now.Day, Now.Day)
                grp_diagnosis.Controls("cmb_diagnosis_day_" & itemNumber).Visible = True
                objPoint.X = 287
                objPoint.Y = 16 + changeY
                grp_diagnosis.Controls("lbl_diagnosis_day_" & itemNumber).Location = objPoint
                grp_diagnosis.Controls("lbl_diagnosis_day_" & itemNumber).Visible = True
            ElseIf (selectindex = 1) Then
                objPoint.X = 126
                objPoint.Y = 16 + changeY
                grp_diagnosis.Controls("cmb_diagnosis_person_" & itemNumber).Location = objPoint
                ' Person and class values are reset to empty text each time the field is chosen,
                ' so an earlier entry does not carry over into the new field.
                grp_diagnosis.Controls("cmb_diagnosis_person_" & itemNumber).Text = ""
                grp_diagnosis.Controls("cmb_diagnosis_person_" & itemNumber).Visible = True
            ElseIf selectindex = 2 Then
                objPoint.X = 126
                objPoint.Y = 16 + changeY
                grp_diagnosis.Controls("cmb_diagnosis_div1_" & itemNumber).Location = objPoint
                grp_diagnosis.Controls("cmb_diagnosis_div1_" & itemNumber).Text = ""
                grp_diagnosis.Controls("cmb_diagnosis_div1_" & itemNumber).Visible = True
                ' The second class combo sits on the same row to the right of the first, at X 214.
                objPoint.X = 214
                objPoint.Y = 16 + changeY
                grp_diagnosis.Controls("cmb_diagnosis_div2_" & itemNumber).Location = objPoint
                grp_diagnosis.Controls("cmb_diagnosis_div2_" & itemNumber).Text = ""
                grp_diagnosis.Controls("cmb_diagnosis_div2_" & itemNumber).Visible = True
            End If

        Catch ex As Exception
            Dim clasLog As New clsLog
            clasLog.outErrLog(ex.Message & vbCrLf & ex.StackTrace)

            ErrMsgDialog_2(getErrMsg("90001", ex))
            End
        End Try
    End Sub

End Class
