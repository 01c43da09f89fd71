' Builds the search-condition pieces for the family/friend block and the introducer block of the
' search form. setFamilyCond reads the family-row controls chosen by itemNumber and selectindex,
' then returns an SQL fragment and a display value through its ByRef parameters. checkFamily reads
' the same controls and returns warning text when the chosen field is blank. For the introducer
' block, the checkbox handler enables or disables its inputs, and setintroducerCondition appends
' one condition line to txt_SearchCondition and txt_searchSQL. Every method logs any exception,
' shows an error dialog and then ends the whole application with End.
Option Strict Off
Option Explicit On
Partial Public Class frm_search_condition
    Inherits System.Windows.Forms.Form

#Region "家族友人設定"
    '*********************************************************************************
    '処理概要: 検索条件文字列作成('家族友人における)
    '*********************************************************************************
    Private Function setFamilyCond(ByVal itemNumber As Integer, ByVal selectindex As Integer, ByVal conditionindex As String, ByRef inputValue As String, ByRef searchSQL As String) As String
        ' Results come back through the ByRef parameters only, and the function's own return value
        ' is always "". Any selectindex or conditionindex value that no branch matches leaves
        ' searchSQL exactly as the caller passed it in.
        Try
            ' Option Strict Off lets the String conditionindex be compared with integer literals
            ' below, because each comparison converts implicitly.
            setFamilyCond = ""
            ' selectindex picks the field: 0 name, 1 kana, 2 relation, 3 birthday, 4 age band, 5
            ' sex and 6 living-together. Each field reads its control by a name built from a
            ' prefix plus itemNumber, so row 2 reads "txt_Family_name_2".
            If selectindex = 0 Then
                inputValue = grp_family.Controls.Item("txt_Family_name_" & itemNumber).Text
                ' conditionindex picks the text operator. The values 0 and 1 are contains and not
                ' contains, 2 and 3 are equal and not equal, 4 and 5 are starts with and not, 6
                ' and 7 are ends with and not.
                If conditionindex = 0 Then
                    ' The ESCAPE '#' clause makes the server read # as the escape character, so
                    ' escapeStrForLikeSearch must escape wildcards with # for the two to agree.
                    searchSQL = " AND fami.NAME LIKE '%" & escapeStrForLikeSearch(inputValue) & "%' ESCAPE '#'"
                ElseIf conditionindex = 1 Then
                    searchSQL = " AND fami.NAME NOT LIKE '%" & escapeStrForLikeSearch(inputValue) & "%' ESCAPE '#'"
                ElseIf conditionindex = 2 Then
                    ' Exact matches use escapeStr rather than the LIKE escaper, because no
                    ' wildcard handling applies to = and <>.
                    searchSQL = " AND fami.NAME = '" & escapeStr(inputValue) & "'"
                ElseIf conditionindex = 3 Then
                    searchSQL = " AND fami.NAME <> '" & escapeStr(inputValue) & "'"
                ElseIf conditionindex = 4 Then
                    ' Placing % only at the end gives a prefix match, so input "AB" yields LIKE
                    ' 'AB%'.
                    searchSQL = " AND fami.NAME LIKE '" & escapeStrForLikeSearch(inputValue) & "%' ESCAPE '#'"
                ElseIf conditionindex = 5 Then
                    searchSQL = " AND fami.NAME NOT LIKE '" & escapeStrForLikeSearch(inputValue) & "%' ESCAPE '#'"
                ElseIf conditionindex = 6 Then
                    ' Placing % only at the front gives a suffix match.
                    searchSQL = " AND fami.NAME LIKE '%" & escapeStrForLikeSearch(inputValue) & "' ESCAPE '#'"
                ElseIf conditionindex = 7 Then
                    searchSQL = " AND fami.NAME NOT LIKE '%" & escapeStrForLikeSearch(inputValue) & "' ESCAPE '#'"
                End If
            ElseIf selectindex = 1 Then
                inputValue = grp_family.Controls.Item("txt_Family_name_kana_" & itemNumber).Text
                If conditionindex = 0 Then
                    searchSQL = " AND fami.NAME_KANA LIKE '%" & escapeStrForLikeSearch(inputValue) & "%' ESCAPE '#'"
                ElseIf conditionindex = 1 Then
                    searchSQL = " AND fami.NAME_KANA NOT LIKE '%" & escapeStrForLikeSearch(inputValue) & "%' ESCAPE '#'"
                ElseIf conditionindex = 2 Then
                    searchSQL = " AND fami.NAME_KANA = '" & escapeStr(inputValue) & "'"
                ElseIf conditionindex = 3 Then
                    searchSQL = " AND fami.NAME_KANA <> '" & escapeStr(inputValue) & "'"
                ElseIf conditionindex = 4 Then
                    searchSQL = " AND fami.NAME_KANA LIKE '" & escapeStrForLikeSearch(inputValue) & "%' ESCAPE '#'"
                ElseIf conditionindex = 5 Then
                    searchSQL = " AND fami.NAME_KANA NOT LIKE '" & escapeStrForLikeSearch(inputValue) & "%' ESCAPE '#'"
                ElseIf conditionindex = 6 Then
                    searchSQL = " AND fami.NAME_KANA LIKE '%" & escapeStrForLikeSearch(inputValue) & "' ESCAPE '#'"
                ElseIf conditionindex = 7 Then
                    searchSQL = " AND fami.NAME_KANA NOT LIKE '%" & escapeStrForLikeSearch(inputValue) & "' ESCAPE '#'"
                End If
            ElseIf selectindex = 2 Then
                ' Relation, sex and living-together offer only the equal (0) and not-equal (1)
                ' operators.
                inputValue = grp_family.Controls.Item("cmb_Family_relation_" & itemNumber).Text
                If conditionindex = 0 Then
                    searchSQL = " AND fami.RELATION = '" & escapeStr(inputValue) & "'"
                ElseIf conditionindex = 1 Then
                    searchSQL = " AND fami.RELATION <> '" & escapeStr(inputValue) & "'"
                End If
            ElseIf selectindex = 3 Then
                Dim txt_year, txt_month, txt_day As String
                Dim result As Integer
                txt_year = grp_family.Controls.Item("cmb_Family_birthday_year_" & itemNumber).Text
                txt_month = grp_family.Controls.Item("cmb_Family_birthday_month_" & itemNumber).Text
                txt_day = grp_family.Controls.Item("cmb_Family_birthday_day_" & itemNumber).Text
                ' getSearchType turns the year, month and day combo texts into a code and sets
                ' inputValue to the comparison value. The labels below read 6 as year-month-day, 4
                ' as year-month, 5 as month-day, and 1, 2 and 3 as year, month and day alone.
                result = getSearchType(txt_year, txt_month, txt_day, inputValue)
                If conditionindex = 0 Then
                    Select Case result
                        Case 6
                            searchSQL = " AND fami.BIRTHDAY = '" & escapeStr(inputValue) & "'"
                        Case 4
                            ' CONVERT style 111 yields yyyy/mm/dd, and SQL Server's
                            ' SUBSTRING(...,0,8) returns its first 7 characters, "yyyy/mm". This
                            ' part is then compared with the year-month value.
                            searchSQL = " AND SUBSTRING(CONVERT(VARCHAR(100),fami.BIRTHDAY,111),0,8) = '" & escapeStr(inputValue) & "' "
                        Case 5
                            ' SUBSTRING(...,6,5) takes "mm/dd" out of yyyy/mm/dd, which gives a
                            ' month-day match across all years.
                            searchSQL = " AND SUBSTRING(CONVERT(VARCHAR(100),fami.BIRTHDAY,111),6,5) = '" & escapeStr(inputValue) & "' "
                        Case 1
                            searchSQL = " AND YEAR(fami.BIRTHDAY) = '" & escapeStr(inputValue) & "' "
                        Case 2
                            ' CInt drops leading zeros, so "03" becomes 3 to match MONTH().
                            ' Non-numeric text throws here and goes to the Catch block.
                            searchSQL = " AND MONTH(fami.BIRTHDAY) = '" & CInt(inputValue) & "' "
                        Case 3
                            searchSQL = " AND DAY(fami.BIRTHDAY) = '" & CInt(inputValue) & "' "
                    End Select
                ElseIf conditionindex = 1 Then
                    Select Case result
                        Case 6
                            searchSQL = " AND fami.BIRTHDAY <> '" & escapeStr(inputValue) & "'"
                        Case 4
                            searchSQL = " AND SUBSTRING(CONVERT(VARCHAR(100),fami.BIRTHDAY,111),0,8) <> '" & escapeStr(inputValue) & "' "
                        Case 5
                            searchSQL = " AND SUBSTRING(CONVERT(VARCHAR(100),fami.BIRTHDAY,111),6,5) <> '" & escapeStr(inputValue) & "' "
                        Case 1
                            searchSQL = " AND YEAR(fami.BIRTHDAY) <> '" & escapeStr(inputValue) & "' "
                        Case 2
                            searchSQL = " AND MONTH(fami.BIRTHDAY) <> '" & CInt(inputValue) & "' "
                        Case 3
                            searchSQL = " AND DAY(fami.BIRTHDAY) <> '" & CInt(inputValue) & "' "
                    End Select
                ElseIf conditionindex = 2 Then
                    ' The before (2) and after (3) operators handle only codes 6, 4 and 1. A
                    ' month-only, day-only or month-day choice leaves searchSQL unchanged.
                    Select Case result
                        Case 6
                            searchSQL = " AND fami.BIRTHDAY < '" & escapeStr(inputValue) & "'"
                        Case 4
                            searchSQL = " AND SUBSTRING(CONVERT(VARCHAR(100),fami.BIRTHDAY,111),0,8) < '" & escapeStr(inputValue) & "' "
                        Case 1
                            searchSQL = " AND YEAR(fami.BIRTHDAY) < '" & escapeStr(inputValue) & "' "
                    End Select
                ElseIf conditionindex = 3 Then
                    Select Case result
                        Case 6
                            searchSQL = " AND fami.BIRTHDAY > '" & escapeStr(inputValue) & "'"
                        Case 4
                            searchSQL = " AND SUBSTRING(CONVERT(VARCHAR(100),fami.BIRTHDAY,111),0,8) > '" & escapeStr(inputValue) & "' "
                        Case 1
                            searchSQL = " AND YEAR(fami.BIRTHDAY) > '" & escapeStr(inputValue) & "' "
                    End Select
                End If
                ' This runs after the SQL is built because it overwrites inputValue with a
                ' readable form for the condition display, using 年, 月 and 日 suffixes for whichever
                ' parts were chosen.
                Select Case result
                    Case 6  '年月日
                        inputValue = txt_year & "年" & txt_month & "月" & txt_day & "日"
                    Case 4  '年月
                        inputValue = txt_year & "年" & txt_month & "月"
                    Case 5  '月日
                        inputValue = txt_month & "月" & txt_day & "日"
                    Case 1
                        inputValue = txt_year & "年"
                    Case 2
                        inputValue = txt_month & "月"
                    Case 3
                        inputValue = txt_day & "日"
                End Select
                '生年月日 
            ElseIf selectindex = 4 Then  '年代
                Dim cmb_generation As ComboBox
                cmb_generation = grp_family.Controls.Item("cmb_Family_generation_" & itemNumber)
                inputValue = cmb_generation.Text
                Dim yearValue As String
                Dim lowerValue As String
                ' Each generation index covers a five-year span of GENERATION values. For index 2
                ' the range is Now.Year−14 to Now.Year−10, and index 0 gives Now.Year−4 to
                ' Now.Year.
                yearValue = Now.Year - cmb_generation.SelectedIndex * 5
                lowerValue = Now.Year - cmb_generation.SelectedIndex * 5 - 4
                ' '65歳以上' (index 13) has no lower bound; 0 (unknown) stays outside.
                If cmb_generation.SelectedIndex = 13 Then lowerValue = "1"

                ' Inclusion checks both bounds together. Exclusion is their negation, wrapped in
                ' parentheses so the OR stays inside the surrounding AND chain.
                If conditionindex = 0 Then
                    searchSQL = " AND fami.GENERATION <= '" & yearValue & "'"
                    searchSQL = searchSQL & " AND fami.GENERATION >= '" & lowerValue & "'"
                ElseIf conditionindex = 1 Then
                    searchSQL = " AND (fami.GENERATION > '" & yearValue & "'"
                    searchSQL = searchSQL & " OR fami.GENERATION < '" & lowerValue & "')"
                End If

            ElseIf selectindex = 5 Then
                inputValue = grp_family.Controls.Item("cmb_Family_sex_" & itemNumber).Text
                If conditionindex = 0 Then
                    searchSQL = " AND fami.SEX = '" & escapeStr(inputValue) & "'"
                ElseIf conditionindex = 1 Then
                    searchSQL = " AND fami.SEX <> '" & escapeStr(inputValue) & "'"
                End If

            ElseIf selectindex = 6 Then
                '同居


                inputValue = grp_family.Controls.Item("cmb_Family_living_" & itemNumber).Text
                ' The combo text maps to the stored flag: "有" gives "1", and "無" or any other text
                ' keeps the default "0".
                Dim value As String
                value = "0"
                If inputValue = "無" Then
                    value = "0"
                ElseIf inputValue = "有" Then
                    value = "1"
                End If

                If conditionindex = 0 Then
                    searchSQL = " AND fami.LIVING_DIV = '" & value & "'"
                ElseIf conditionindex = 1 Then
                    searchSQL = " AND fami.LIVING_DIV <> '" & value & "'"
                End If


            End If


        Catch ex As Exception
            ' The same handler appears in each method here. It writes the message and stack trace
            ' to the log, shows error 90001, and then the End statement terminates the application
            ' instead of returning to the caller.
            Dim lobj_Log As New clsLog

            Call lobj_Log.outErrLog(ex.Message & vbCrLf & ex.StackTrace)

            Call ErrMsgDialog_2(getErrMsg("90001", ex))

            End
        End Try
    End Function

    ''' <summary>
    ''' Returns an empty string when the chosen field has a value, or a line of warning text when it
    ''' is blank. Callers can therefore join the results of several rows. The field is chosen by the
    ''' same selectindex numbering that setFamilyCond uses.
    ''' </summary>
    Private Function checkFamily(ByVal itemNumber As Integer, ByVal selectindex As Integer) As String
        Try
            checkFamily = ""

            Dim inputValue As String

            If selectindex = 0 Then

                ' 氏名 
                inputValue = grp_family.Controls.Item("txt_Family_name_" & itemNumber).Text
                If inputValue = "" Then
                    checkFamily = checkFamily & "氏名が入力されていません。" & vbCrLf
                End If
            ElseIf selectindex = 1 Then

                ' カナ 
                inputValue = grp_family.Controls.Item("txt_Family_name_kana_" & itemNumber).Text
                If inputValue = "" Then
                    checkFamily = checkFamily & "カナが入力されていません。" & vbCrLf
                End If
            ElseIf selectindex = 2 Then
                '続柄

                inputValue = grp_family.Controls.Item("cmb_Family_relation_" & itemNumber).Text
                If inputValue = "" Then
                    checkFamily = checkFamily & "続柄が入力されていません。" & vbCrLf
                End If
            ElseIf selectindex = 3 Then
                ' For the birthday field, the check reads the txt_Family_birthday_ control, not
                ' the three year, month and day combos that setFamilyCond reads.
                If grp_family.Controls.Item("txt_Family_birthday_" & itemNumber).Text = "" Then
                    checkFamily = checkFamily & "生年月日が正しくありません。" & vbCrLf
                End If
            ElseIf selectindex = 4 Then
                inputValue = grp_family.Controls.Item("cmb_Family_generation_" & itemNumber).Text
                If inputValue = "" Then
                    checkFamily = checkFamily & "年代が入力されていません。" & vbCrLf
                End If
            ElseIf selectindex = 5 Then
                inputValue = grp_family.Controls.Item("cmb_Family_sex_" & itemNumber).Text
                If inputValue = "" Then
                    checkFamily = checkFamily & "性別が入力されていません。" & vbCrLf
                End If
            ElseIf selectindex = 6 Then
                inputValue = grp_family.Controls.Item("cmb_Family_living_" & itemNumber).Text
                If inputValue = "" Then
                    checkFamily = checkFamily & "同居が入力されていません。" & vbCrLf
                End If

            End If
        Catch ex As Exception
            Dim lobj_Log As New clsLog

            Call lobj_Log.outErrLog(ex.Message & vbCrLf & ex.StackTrace)

            Call ErrMsgDialog_2(getErrMsg("90001", ex))

            End
        End Try

    End Function


#End Region

#Region "紹介者設定"

    ''' <summary>
    ''' Ticking the checkbox enables the field selector, the operator selector and the introducer
    ''' input controls of row 1 together. Unticking it disables all of them.
    ''' </summary>
    Private Sub chk_introducer1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chk_introducer1.CheckedChanged
        cmb_introducer1.Enabled = chk_introducer1.Checked
        cmb_introducer_Condition1.Enabled = chk_introducer1.Checked
        setIntroducerItemEnable(1, chk_introducer1.Checked)
    End Sub
    ''' <summary>
    ''' SelectionChangeCommitted fires only on a user choice, not when code sets the index. The
    ''' chosen field index is passed to setIntroduceritems.
    ''' </summary>
    Private Sub cmb_introducer1_SelectionChangeCommitted(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmb_introducer1.SelectionChangeCommitted
        setIntroduceritems(1, cmb_introducer1.SelectedIndex)
    End Sub
    ''' <summary>
    ''' 紹介者検索項目表示/非表示
    ''' </summary>
    Private Sub setIntroducerItemVisible(ByVal itemNumber As Integer, ByVal value As Boolean)
        Try


            ' Only row 1 has introducer controls handled here, so any higher itemNumber returns
            ' without changing anything.
            If itemNumber > 1 Then Exit Sub
            grp_introducer.Controls.Item("txt_intr_customer_cd_" & itemNumber).Visible = value
            grp_introducer.Controls.Item("txt_intr_name_" & itemNumber).Visible = value
            grp_introducer.Controls.Item("txt_intr_name_kana_" & itemNumber).Visible = value
            grp_introducer.Controls.Item("txt_intr_zip_top_" & itemNumber).Visible = value
            grp_introducer.Controls.Item("txt_intr_address1_" & itemNumber).Visible = value
            grp_introducer.Controls.Item("txt_intr_address2_" & itemNumber).Visible = value

            grp_introducer.Controls.Item("txt_intr_phone_top_" & itemNumber).Visible = value
            grp_introducer.Controls.Item("txt_intr_mobile_top_" & itemNumber).Visible = value
            grp_introducer.Controls.Item("txt_intr_fax_top_" & itemNumber).Visible = value
        Catch ex As Exception
            Dim lobj_Log As New clsLog

            Call lobj_Log.outErrLog(ex.Message & vbCrLf & ex.StackTrace)

            Call ErrMsgDialog_2(getErrMsg("90001", ex))

            End
        End Try
    End Sub

    ''' <summary>
    ''' 紹介者検索項目有効/無効
    ''' </summary>
    Private Sub setIntroducerItemEnable(ByVal itemNumber As Integer, ByVal value As Boolean)
        Try
            ' The same row-1-only rule applies here. These are the same nine controls that
            ' setIntroducerItemVisible handles.
            If itemNumber > 1 Then Exit Sub
            grp_introducer.Controls.Item("txt_intr_customer_cd_" & itemNumber).Enabled = value
            grp_introducer.Controls.Item("txt_intr_name_" & itemNumber).Enabled = value
            grp_introducer.Controls.Item("txt_intr_name_kana_" & itemNumber).Enabled = value
            grp_introducer.Controls.Item("txt_intr_zip_top_" & itemNumber).Enabled = value
            grp_introducer.Controls.Item("txt_intr_address1_" & itemNumber).Enabled = value
            grp_introducer.Controls.Item("txt_intr_address2_" & itemNumber).Enabled = value
            grp_introducer.Controls.Item("txt_intr_phone_top_" & itemNumber).Enabled = value
            grp_introducer.Controls.Item("txt_intr_mobile_top_" & itemNumber).Enabled = value
            grp_introducer.Controls.Item("txt_intr_fax_top_" & itemNumber).Enabled = value

        Catch ex As Exception
            Dim lobj_Log As New clsLog

            Call lobj_Log.outErrLog(ex.Message & vbCrLf & ex.StackTrace)

            Call ErrMsgDialog_2(getErrMsg("90001", ex))

            End
        End Try
    End Sub

    Private Sub setintroducerCondition()
        Try
            Dim searchSQL As String
            Dim intr_Info, cond As String
            searchSQL = ""
            intr_Info = ""
            cond = ""
            ' Nothing is added unless the introducer checkbox is ticked.
            If chk_introducer1.Checked Then

                ' setintroducerCond fills the two ByRef strings. The fourth argument goes into the
                ' displayed condition text and the fifth is the part appended to txt_searchSQL.
                Call setintroducerCond(1, cmb_introducer1.SelectedIndex, cmb_introducer_Condition1.SelectedIndex, searchSQL, intr_Info)
                ' The display line combines the field name in 【】, the filled value and the
                ' operator text, and ends with a line break.
                cond = "紹介者情報：【" & cmb_introducer1.Text & "】" & searchSQL & cmb_introducer_Condition1.Text & vbCrLf

                ' InStr returns 0 when the same line is not already present. A condition that is
                ' already listed therefore adds to neither box, which keeps the display text and
                ' the SQL text in step.
                If InStr(txt_SearchCondition.Text, cond) = 0 Then

                    txt_SearchCondition.Text = txt_SearchCondition.Text & cond
                    txt_searchSQL.Text = txt_searchSQL.Text & intr_Info & vbCrLf
                End If

            End If


        Catch ex As Exception
            Dim lobj_Log As New clsLog

            Call lobj_Log.outErrLog(ex.Message & vbCrLf & ex.StackTrace)

            Call ErrMsgDialog_2(getErrMsg("90001", ex))

            End

        End Try
    End Sub
#End Region

End Class
