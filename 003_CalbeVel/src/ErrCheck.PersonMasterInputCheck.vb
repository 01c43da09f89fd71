Partial Public Class ErrCheck

    '********************************************************************************
    '機能：担当者マスタチェックメイン処理
    '関数名：InputCheckForMSTPerson
    '引数：　BASEQUERY(CLASS) sqlCn                   :SQL実行用変数
    '　　　　Log(CLASS)       myLog                   :ログ出力用変数
    '　　　  String           logDir                  :出力ファイル名
    '       Integer          rowNumber               :指定行
    '       String           [] csvRecord            :CSVファイル格納変数
    '       String           import_proc_type        :処理タイプ
    '       Boolean          IsCheck                 :チェックのみ実行
    '戻り値：ArrayList SQL文またはチェック結果
    '処理方法：入力された値をチェック
    '*******************************************************************************
    Public Function InputCheckForMstPerson(ByRef sqlCn As BaseQuery, ByRef csvRecord() As String, ByRef myLog As Log, _
                                     ByRef logDir As String, ByRef rowNumber As Integer, _
                                     ByVal import_proc_type As String, ByVal IsCheck As Boolean) As ArrayList
        Dim uty As New Util
        Dim str_GroupName As String, str_TanNm As String, str_TanNmKana As String, str_Hide As String, _
            str_DomainResNo As String, sErrLog As String
        Dim FlgCheck As Boolean = True
        Dim sql As String

        Dim ds As DataSet, ds1 As DataSet
        Dim v_groupCd As String
        Dim st As System.Text.StringBuilder
        Dim row As DataRow
        Dim intMaxCd As Integer
        Dim sb As System.Text.StringBuilder, sqlGroup As System.Text.StringBuilder

        Dim max_CD As String

        Dim sqlList As New ArrayList

        Dim arrErrMsg(4) As String

        ' A record must have exactly five fields: group name, person name, kana name, hide flag
        ' and registration number. Any other count is logged and the row is skipped at once,
        ' without field checks. The single marker returned is "1" in check-only mode and "0"
        ' otherwise.
        If csvRecord.Length <> 5 Then
            arrErrMsg(0) = "●担当者マスタ情報：CSVファイルは正しくありません。登録をスキップしました。["
            ' The log shows the row as one-based, so rowNumber 0 is written as 1. The same
            ' five-part layout is used for every message: text, row, "](", time, ")".
            arrErrMsg(1) = rowNumber + 1
            arrErrMsg(2) = "]("
            arrErrMsg(3) = TimeString
            arrErrMsg(4) = ")"
            sErrLog = String.Concat(arrErrMsg)
            myLog.writeLog(logDir, sErrLog)
            If IsCheck Then
                sqlList.Add("1")
            Else
                sqlList.Add("0")
            End If
            Return sqlList
        End If

        ' Each field is passed through CheckTextEscape and then loses surrounding double quotes.
        ' The cleaned value is what is checked and later written into SQL.
        str_GroupName = uty.CheckTextEscape(csvRecord(0)).Trim(""""c)
        '//20090304 Start
        If str_GroupName = "" Then
            ' Failed checks log and clear FlgCheck but do not return. All remaining fields are
            ' still checked, so one pass logs every problem in the row.
            arrErrMsg(0) = "担当者マスタ情報：担当者所属グループ名が入力されてません。登録をスキップしました。["
            arrErrMsg(1) = rowNumber + 1
            arrErrMsg(2) = "]("
            arrErrMsg(3) = TimeString
            arrErrMsg(4) = ")"
            sErrLog = String.Concat(arrErrMsg)
            myLog.writeLog(logDir, sErrLog)
            FlgCheck = False
        End If

        str_TanNm = uty.CheckTextEscape(csvRecord(1)).Trim(""""c)
        ' Only the group name and the person name must be non-empty. The kana name and
        ' registration number may be blank and pass as long as they are within length.
        If str_TanNm = "" Then
            arrErrMsg(0) = "担当者マスタ情報：担当者名が入力されてません。登録をスキップしました。["
            arrErrMsg(1) = rowNumber + 1
            arrErrMsg(2) = "]("
            arrErrMsg(3) = TimeString
            arrErrMsg(4) = ")"
            sErrLog = String.Concat(arrErrMsg)
            myLog.writeLog(logDir, sErrLog)
            FlgCheck = False
        End If

        '//文字数制限チェックを追加する
        '//所属グループ名の文字数

        If Not uty.CheckLength(str_GroupName, 25) Then
            ' The rejection happens whenever CheckLength returns False for the limit given. The
            ' limit is 25 here and for the name, kana and registration number, and 1 for the hide
            ' flag.
            arrErrMsg(0) = "担当者マスタ情報：所属グループ名の文字数が制限(25)を超えています。登録をスキップしました。["
            arrErrMsg(1) = rowNumber + 1
            arrErrMsg(2) = "]("
            arrErrMsg(3) = TimeString
            arrErrMsg(4) = ")"
            sErrLog = String.Concat(arrErrMsg)
            myLog.writeLog(logDir, sErrLog)
            FlgCheck = False
        End If


        If Not uty.CheckLength(str_TanNm, 25) Then
            arrErrMsg(0) = "担当者マスタ情報：担当者名の文字数が制限(25)を超えています。登録をスキップしました。["
            arrErrMsg(1) = rowNumber + 1
            arrErrMsg(2) = "]("
            arrErrMsg(3) = TimeString
            arrErrMsg(4) = ")"
            sErrLog = String.Concat(arrErrMsg)
            myLog.writeLog(logDir, sErrLog)
            FlgCheck = False
        End If

        ' The kana value is checked before the full-width conversion that is applied when the SQL
        ' is built.
        str_TanNmKana = uty.CheckTextEscape(csvRecord(2)).Trim(""""c)
        If Not uty.CheckLength(str_TanNmKana, 25) Then
            arrErrMsg(0) = "担当者マスタ情報：担当者名(カナ)の文字数が制限(25)を超えています。登録をスキップしました。["
            arrErrMsg(1) = rowNumber + 1
            arrErrMsg(2) = "]("
            arrErrMsg(3) = TimeString
            arrErrMsg(4) = ")"
            sErrLog = String.Concat(arrErrMsg)
            myLog.writeLog(logDir, sErrLog)
            FlgCheck = False
        End If

        str_Hide = uty.CheckTextEscape(csvRecord(3)).Trim(""""c)
        If Not uty.CheckLength(str_Hide, 1) Then
            arrErrMsg(0) = "担当者マスタ情報：非表示にするの文字数が制限(1)を超えています。登録をスキップしました。["
            arrErrMsg(1) = rowNumber + 1
            arrErrMsg(2) = "]("
            arrErrMsg(3) = TimeString
            arrErrMsg(4) = ")"
            sErrLog = String.Concat(arrErrMsg)
            myLog.writeLog(logDir, sErrLog)
            FlgCheck = False
        End If

        str_DomainResNo = uty.CheckTextEscape(csvRecord(4)).Trim(""""c)
        If Not uty.CheckLength(str_DomainResNo, 25) Then
            arrErrMsg(0) = "担当者マスタ情報：診断士登録Noの文字数が制限(25)を超えています。登録をスキップしました。["
            arrErrMsg(1) = rowNumber + 1
            arrErrMsg(2) = "]("
            arrErrMsg(3) = TimeString
            arrErrMsg(4) = ")"
            sErrLog = String.Concat(arrErrMsg)
            myLog.writeLog(logDir, sErrLog)
            FlgCheck = False
        End If
        '//20090304 End

        If str_Hide <> "0" And str_Hide <> "1" Then
            ' The hide flag must be exactly "0" or "1". An empty flag passes the length check but
            ' fails here, so the field is effectively required.
            arrErrMsg(0) = "担当者マスタ情報：非表示にするのフォーマットに不備があります。登録をスキップしました。["
            arrErrMsg(1) = rowNumber + 1
            arrErrMsg(2) = "]("
            arrErrMsg(3) = TimeString
            arrErrMsg(4) = ")"
            sErrLog = String.Concat(arrErrMsg)
            myLog.writeLog(logDir, sErrLog)
            FlgCheck = False
        End If

        ' In check-only mode no database access occurs. The result is a single "1" if any check
        ' failed, or "0" if all passed.
        If IsCheck Then
            If FlgCheck = False Then
                sqlList.Add("1")
            Else
                sqlList.Add("0")
            End If
            Return sqlList
        ElseIf FlgCheck Then
            ' Existing persons are matched by the pair of group name and person name, not by a
            ' code. Several rows may match, and each is handled below.
            sql = " SELECT PERSON_CD FROM TBL_MST_PERSON WHERE GROUP_NAME = '" & uty.CheckTextEscape(str_GroupName).ToString.Trim(""""c) & "' AND NAME = '" & uty.CheckTextEscape(str_TanNm).ToString.Trim(""""c) & "'"
            ds = New DataSet
            sqlCn.SelectSql(sql, ds)


            If ds.Tables(0).Rows.Count > 0 Then

                ' Import type "2" turns a match into updates. Any other type logs the duplicate
                ' and returns an empty list.
                If import_proc_type = "2" Then


                    ' A match for the group code is found by group name in the group table.
                    sql = " SELECT GROUP_CD FROM TBL_MST_GROUP WHERE GROUP_NAME = '" & uty.CheckTextEscape(str_GroupName).ToString.Trim(""""c) & "'"
                    ds1 = New DataSet
                    sqlCn.SelectSql(sql, ds1)
                    If ds1.Tables(0).Rows.Count = 0 Then

                        ' A missing group gets the next code, MAX+1. If the highest GROUP_CD is 7,
                        ' the new code is "8". An empty table gives NULL, so the code becomes "1".
                        sql = " SELECT MAX(GROUP_CD) AS MAX FROM TBL_MST_GROUP "
                        ds1 = New DataSet
                        sqlCn.SelectSql(sql, ds1)

                        If Not IsDBNull(ds1.Tables(0).Rows(0).Item("MAX")) Then
                            v_groupCd = CType(CInt(ds1.Tables(0).Rows(0).Item("MAX")) + 1, String)
                        Else
                            v_groupCd = CType(1, String)
                        End If

                        ' In this path the group INSERT is only queued in the returned list. It is
                        ' placed ahead of the person UPDATEs, so if the list is run in order the
                        ' group row exists first.
                        st = New System.Text.StringBuilder(" INSERT INTO TBL_MST_GROUP ")
                        st.Append(" (")
                        st.Append(" GROUP_CD,")
                        st.Append(" GROUP_NAME ")
                        st.Append(" )")
                        st.Append(" VALUES ")
                        st.Append(" (")
                        st.Append(" '" & uty.CheckTextEscape(v_groupCd).ToString.Trim(""""c) & "',")
                        st.Append(" '" & uty.CheckTextEscape(str_GroupName).ToString.Trim(""""c) & "'")
                        st.Append(" )")
                        sqlList.Add(st.ToString)
                    Else
                        ' The existing group's code is reused for every matched person.
                        v_groupCd = ds1.Tables(0).Rows(0).Item("GROUP_CD")
                    End If

                    ' One UPDATE is queued per matched PERSON_CD. Every duplicate row for the same
                    ' group and name gets the same values.
                    For Each row In ds.Tables(0).Rows


                        sb = New System.Text.StringBuilder("")
                        sb.Append(" UPDATE TBL_MST_PERSON ")
                        sb.Append(" SET ")
                        sb.Append(" NAME = '" & uty.CheckTextEscape(str_TanNm).ToString.Trim(""""c) & "'")
                        ' The kana name is stored in full-width form through StrConv with vbWide.
                        ' The INSERT path does the same, so both paths store it alike.
                        sb.Append(" ,NAME_KANA = '" & StrConv(uty.CheckTextEscape(str_TanNmKana).ToString.Trim(""""c), vbWide) & "'")
                        sb.Append(" ,GROUP_CD = '" & uty.CheckTextEscape(v_groupCd).ToString.Trim(""""c) & "'")
                        sb.Append(" ,GROUP_NAME = '" & uty.CheckTextEscape(str_GroupName).ToString.Trim(""""c) & "'")
                        sb.Append(" ,RETIREMENT_FLG = '" & uty.CheckTextEscape(str_Hide).ToString.Trim(""""c) & "'")
                        sb.Append(" ,REGIST_NO = '" & uty.CheckTextEscape(str_DomainResNo).ToString.Trim(""""c) & "'")
                        sb.Append(" WHERE ")
                        sb.Append(" PERSON_CD = '" & row("PERSON_CD") & "'")

                        sqlList.Add(sb.ToString)
                    Next
                Else
                    ' Outside import type "2", an existing person is logged as already registered,
                    ' and no SQL is returned for this row.
                    arrErrMsg(0) = "担当者マスタ情報：担当者情報が既に登録されています。登録をスキップしました。["
                    arrErrMsg(1) = rowNumber + 1
                    arrErrMsg(2) = "]("
                    arrErrMsg(3) = TimeString
                    arrErrMsg(4) = ")"
                    sErrLog = String.Concat(arrErrMsg)
                    myLog.writeLog(logDir, sErrLog)

                End If
                ' The list here holds either the queued group INSERT followed by the UPDATEs, or
                ' nothing.
                Return sqlList
            Else

                ' In the new-person path the group is looked up by name the same way as in the
                ' update path.
                sql = " SELECT GROUP_CD FROM TBL_MST_GROUP WHERE GROUP_NAME = '" & uty.CheckTextEscape(str_GroupName).ToString.Trim(""""c) & "'"
                ds = New DataSet
                sqlCn.SelectSql(sql, ds)

                If ds.Tables(0).Rows.Count = 0 Then


                    ' The new group code is derived as MAX+1, or 1 when the table is empty, the
                    ' same way as above.
                    sql = " SELECT MAX(GROUP_CD) AS MAX FROM TBL_MST_GROUP "
                    sqlCn.SelectSql(sql, ds)

                    If Not IsDBNull(ds.Tables(0).Rows(0).Item("MAX")) Then
                        max_CD = CType(CInt(ds.Tables(0).Rows(0).Item("MAX")) + 1, String)
                    Else
                        max_CD = CType(1, String)
                    End If

                    sqlGroup = New System.Text.StringBuilder(" INSERT INTO TBL_MST_GROUP ")
                    sqlGroup.Append(" (")
                    sqlGroup.Append(" GROUP_CD,")
                    sqlGroup.Append(" GROUP_NAME ")
                    sqlGroup.Append(" )")
                    sqlGroup.Append(" VALUES ")
                    sqlGroup.Append(" (")
                    sqlGroup.Append(" '" & uty.CheckTextEscape(max_CD).ToString.Trim(""""c) & "',")
                    sqlGroup.Append(" '" & uty.CheckTextEscape(str_GroupName).ToString.Trim(""""c) & "'")
                    sqlGroup.Append(" )")
                    ' Unlike the update path, the group INSERT is executed at once through ExecSql
                    ' instead of being added to the returned list.
                    sqlCn.ExecSql(sqlGroup.ToString)
                Else
                    ' An existing group's code is reused for the new person.
                    max_CD = ds.Tables(0).Rows(0).Item("GROUP_CD")
                End If

                ' The new person code follows the same numbering rule. If the highest PERSON_CD is
                ' 41, the new row gets 42. NULL from an empty table gives 1.
                sql = " SELECT MAX(PERSON_CD) AS MAX_CD FROM TBL_MST_PERSON "
                ds = New DataSet
                sqlCn.SelectSql(sql, ds)

                If Not IsDBNull(ds.Tables(0).Rows(0).Item("MAX_CD")) Then
                    intMaxCd = CInt(ds.Tables(0).Rows(0).Item("MAX_CD")) + 1
                Else
                    intMaxCd = 1
                End If

                sb = New System.Text.StringBuilder(" INSERT INTO TBL_MST_PERSON ")
                sb.Append(" (")
                sb.Append(" PERSON_CD,")
                sb.Append(" NAME, ")
                sb.Append(" NAME_KANA, ")
                sb.Append(" GROUP_CD, ")
                sb.Append(" GROUP_NAME, ")
                sb.Append(" RETIREMENT_FLG, ")
                sb.Append(" REGIST_NO ")
                sb.Append(" )")
                sb.Append(" VALUES ")
                sb.Append(" (")
                ' The number is passed through CheckTextEscape and quoted like the text fields, so
                ' it is written as a string literal.
                sb.Append(" '" & uty.CheckTextEscape(intMaxCd).ToString.Trim(""""c) & "',")
                sb.Append(" '" & uty.CheckTextEscape(str_TanNm).ToString.Trim(""""c) & "',")
                sb.Append(" '" & StrConv(uty.CheckTextEscape(str_TanNmKana).ToString.Trim(""""c), vbWide) & "',")
                sb.Append(" '" & uty.CheckTextEscape(max_CD).ToString.Trim(""""c) & "',")
                sb.Append(" '" & uty.CheckTextEscape(str_GroupName).ToString.Trim(""""c) & "',")
                sb.Append(" '" & uty.CheckTextEscape(str_Hide).ToString.Trim(""""c) & "',")
                sb.Append(" '" & uty.CheckTextEscape(str_DomainResNo).ToString.Trim(""""c) & "'")
                sb.Append(" )")
                ' The returned list contains only the person INSERT, because any needed group row
                ' was already written above.
                sqlList.Add(sb.ToString)
                Return sqlList
            End If

        Else
            ' Reached when a check failed outside check-only mode. An empty list means the row
            ' yields no SQL, and its errors were already logged.
            Return sqlList
        End If

    End Function


End Class
