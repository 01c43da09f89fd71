Imports System.Text
Imports System.Data.SqlClient

Partial Public Class ErrCheck

#Region "顧客履歴"
    ''' <summary>
    ''' 顧客履歴情報チェック処理
    ''' </summary>
    ''' <param name="sqlCn">DB接続クラス</param>
    ''' <param name="csvRecord">解析結果(顧客履歴情報)</param>
    ''' <param name="myLog">ログクラス</param>
    ''' <param name="logDir">ログディレクトリ</param>
    ''' <param name="rowNumber">行番号</param>
    ''' <param name="import_proc_type">処理モード 2:更新</param>
    ''' <param name="IsCheck">チェックのみ行う場合True</param>
    ''' <returns>チェックのみの場合 [0]:エラーなし、[1]:エラーあり、それ以外はSQL文のリスト(空:登録データなし)</returns>
    Public Function InputCheckForCustomerHistory(ByRef sqlCn As BaseQuery, _
                                                 ByRef csvRecord() As String, _
                                                 ByRef myLog As Log, _
                                                 ByRef logDir As String, _
                                                 ByRef rowNumber As Integer, _
                                                 ByVal import_proc_type As String, _
                                                 ByVal IsCheck As Boolean) As ArrayList

        ' Starts True and any failed check sets it False. Checks never return early, so every
        ' problem in a row is logged on its own line before anything decides whether to build SQL.
        Dim errWarning As Boolean = True

        Dim result_BusinessDay As String
        Dim result_PhoneNoMain As String
        Dim result_CustomerName As String
        Dim result_BusinessKind As String
        Dim result_Subject As String
        Dim result_salesMan As String
        Dim result_Salesmangroup As String
        Dim result_Memo As String

        Dim errmsg_csvRecord_01 As String
        Dim errmsg_csvRecord_02 As String
        Dim errmsg_csvRecord_03 As String
        Dim errmsg_csvRecord_04 As String
        Dim errmsg_csvRecord_05 As String
        Dim errmsg_csvRecord_06 As String
        Dim errmsg_csvRecord_07 As String
        Dim errmsg_csvRecord_08 As String
        Dim errmsg_csvRecord_09 As String

        Dim errmsg_FormatCheck_01 As String
        Dim errmsg_FormatCheck_02 As String

        Dim errmsg_InsertData As String
        Dim errmsg_InsertData2 As String

        Dim sqlStr As String
        Dim sqlSb As StringBuilder

        Dim CustomerCdSql As String

        Dim CustomerHistoryCdDs As DataSet

        Dim CustomerHistoryCdDr As DataRow

        Dim registerFlg As Boolean

        ' These receive empty strings before each call to checkPersonAndGroupExist and are not
        ' read afterwards in this method.
        Dim check_Salesmangorup As String
        Dim check_SalesaMan As String

        Dim util As New Util

        ' The only return value. In check mode it holds a single "0" (no errors) or "1" (errors).
        ' Otherwise it holds zero or more SQL statements for the caller to run, and an empty list
        ' means nothing is registered for this row.
        Dim strSqlList As New ArrayList

        ' A row must have exactly eight fields: name, phone, date, kind, subject, group, salesman
        ' and memo. Any other count logs and returns at once, adding "1" in check mode. Log row
        ' numbers are rowNumber + 1, so rowNumber 0 is logged as [1].
        If csvRecord.Length <> 8 Then
            errmsg_csvRecord_08 = _
                "●顧客履歴情報：CSVファイルは正しくありません。登録をスキップしました。[" + _
                (rowNumber + 1).ToString + "](" + TimeString + ")"
            myLog.writeLog(logDir, errmsg_csvRecord_08)
            If IsCheck = True Then
                strSqlList.Add("1")
            End If
            Return strSqlList
        End If

        ' Each field is passed through CheckTextEscape and then has leading and trailing double
        ' quotes (Chr(34)) trimmed. Quotes inside the value are kept.
        result_CustomerName = util.CheckTextEscape(csvRecord(0)).Trim(Chr(34))  '顧客氏名
        If result_CustomerName = "" Then
            errmsg_csvRecord_01 = _
                "顧客履歴情報：顧客氏名が入力されてません。登録をスキップしました。[" + _
                (rowNumber + 1).ToString + "](" + TimeString + ")"
            myLog.writeLog(logDir, errmsg_csvRecord_01)
            errWarning = False
        End If

        result_PhoneNoMain = util.CheckTextEscape(csvRecord(1)).Trim(Chr(34))   '電話番号1
        If result_PhoneNoMain = "" Then
            errmsg_csvRecord_02 = _
                "顧客履歴情報：顧客電話番号1が入力されてません。登録をスキップしました。[" + _
                (rowNumber + 1).ToString + "](" + TimeString + ")"
            myLog.writeLog(logDir, errmsg_csvRecord_02)
            errWarning = False
        End If

        result_BusinessDay = util.CheckTextEscape(csvRecord(2)).Trim(Chr(34))   '営業年月日
        If result_BusinessDay = "" Then
            errmsg_csvRecord_03 = _
                "顧客履歴情報：営業年月日が入力されてません。登録をスキップしました。[" + _
                (rowNumber + 1).ToString + "](" + TimeString + ")"
            myLog.writeLog(logDir, errmsg_csvRecord_03)
            errWarning = False
        End If

        result_BusinessKind = util.CheckTextEscape(csvRecord(3)).Trim(Chr(34))    '営業種類
        If result_BusinessKind = "" Then
            errmsg_csvRecord_04 = _
                "顧客履歴情報：販促種類が入力されてません。登録をスキップしました。[" + _
                (rowNumber + 1).ToString + "](" + TimeString + ")"
            myLog.writeLog(logDir, errmsg_csvRecord_04)
            errWarning = False
        End If

        result_Subject = util.CheckTextEscape(csvRecord(4)).Trim(Chr(34))     '件名
        If result_Subject = "" Then
            errmsg_csvRecord_05 = _
                "顧客履歴情報：件名が入力されてません。登録をスキップしました。[" + _
                (rowNumber + 1).ToString + "](" + TimeString + ")"
            myLog.writeLog(logDir, errmsg_csvRecord_05)
            errWarning = False
        End If

        ' Group and salesman are optional. They get no empty check, only the length checks below.
        result_Salesmangroup = util.CheckTextEscape(csvRecord(5)).Trim(Chr(34))   '担当グループ  ※任意項目
        result_salesMan = util.CheckTextEscape(csvRecord(6)).Trim(Chr(34))    '担当者  ※任意項目

        '顧客氏名
        If util.CheckLength(result_CustomerName, 40) = False Then
            errmsg_csvRecord_01 = _
                "顧客履歴情報：顧客氏名の文字数が制限(40)を超えています。登録をスキップしました。[" + _
                (rowNumber + 1).ToString + "](" + TimeString + ")"
            myLog.writeLog(logDir, errmsg_csvRecord_01)
            errWarning = False
        End If

        '電話番号
        If util.CheckLength(result_PhoneNoMain, 15) = False Then
            errmsg_csvRecord_02 = _
                "顧客履歴情報：電話番号の文字数が制限(15)を超えています。登録をスキップしました。[" + _
                (rowNumber + 1).ToString + "](" + TimeString + ")"
            myLog.writeLog(logDir, errmsg_csvRecord_02)
            errWarning = False
        End If

        '営業年月日
        If util.CheckLength(result_BusinessDay, 10) = False Then
            errmsg_csvRecord_03 = _
                "顧客履歴情報：営業年月日の文字数が制限(10)を超えています。登録をスキップしました。[" + _
                (rowNumber + 1).ToString + "](" + TimeString + ")"
            myLog.writeLog(logDir, errmsg_csvRecord_03)
            errWarning = False
        End If

        '販促種類
        If util.CheckLength(result_BusinessKind, 25) = False Then
            errmsg_csvRecord_04 = _
                "顧客履歴情報：販促種類の文字数が制限(25)を超えています。登録をスキップしました。[" + _
                (rowNumber + 1).ToString + "](" + TimeString + ")"
            myLog.writeLog(logDir, errmsg_csvRecord_04)
            errWarning = False
        End If

        '件名
        If util.CheckLength(result_Subject, 25) = False Then
            errmsg_csvRecord_05 = _
                "顧客履歴情報：件名の文字数が制限(25)を超えています。登録をスキップしました。[" + _
                (rowNumber + 1).ToString + "](" + TimeString + ")"
            myLog.writeLog(logDir, errmsg_csvRecord_05)
            errWarning = False
        End If

        '担当グループ名
        If util.CheckLength(result_Salesmangroup, 25) = False Then
            errmsg_csvRecord_06 = _
                "顧客履歴情報：担当者グループ名の文字数が制限(25)を超えています。登録をスキップしました。[" + _
                (rowNumber + 1).ToString + "](" + TimeString + ")"
            myLog.writeLog(logDir, errmsg_csvRecord_06)
            errWarning = False
        End If

        '担当者名
        If util.CheckLength(result_salesMan, 25) = False Then
            errmsg_csvRecord_07 = _
                "顧客履歴情報：担当者名の文字数が制限(25)を超えています。登録をスキップしました。[" + _
                (rowNumber + 1).ToString + "](" + TimeString + ")"
            myLog.writeLog(logDir, errmsg_csvRecord_07)
            errWarning = False
        End If

        ' The memo is read only here and has no empty check, so a blank memo is accepted.
        result_Memo = util.CheckTextEscape(csvRecord(7)).Trim(Chr(34))      'メモ
        'メモ
        If util.CheckLength(result_Memo, 200) = False Then
            errmsg_csvRecord_09 = _
                "顧客履歴情報：メモの文字数が制限(200)を超えています。登録をスキップしました。[" + _
                (rowNumber + 1).ToString + "](" + TimeString + ")"
            myLog.writeLog(logDir, errmsg_csvRecord_09)
            errWarning = False
        End If

        '顧客電話番号1
        If util.CheckPhoneFormat(result_PhoneNoMain) = False Then
            errmsg_FormatCheck_01 = _
                "顧客履歴情報：顧客電話番号1のフォーマットに不備があります。登録をスキップしました。[" + _
                (rowNumber + 1).ToString + "](" + TimeString + ")"
            myLog.writeLog(logDir, errmsg_FormatCheck_01)
            errWarning = False
        End If

        '営業年月日
        If util.CheckDateFormat(result_BusinessDay) = False Then
            errmsg_FormatCheck_02 = _
                "顧客履歴情報：営業年月日のフォーマットに不備があります。登録をスキップしました。[" + _
                (rowNumber + 1).ToString + "](" + TimeString + ")"
            myLog.writeLog(logDir, errmsg_FormatCheck_02)
            errWarning = False
        End If

        ' Check mode stops here, before any database access, and returns only the flag.
        If IsCheck = True Then
            If errWarning = True Then
                strSqlList.Add("0")
            Else
                strSqlList.Add("1")
            End If
            Return strSqlList

        End If

        ' A row that failed validation outside check mode skips this block and reaches the final
        ' Return with an empty list. Its problems are already logged.
        If errWarning = True Then
            sqlStr = ""

            '顧客履歴が存在するか
            CustomerHistoryCdDs = New DataSet
            registerFlg = False

            '顧客コード取得
            CustomerCdSql = GetCustomerCd(sqlCn, result_PhoneNoMain, result_CustomerName)

            If CustomerCdSql <> "0" Then
                sqlStr = " SELECT "
                sqlStr = sqlStr & " BUSINESS_DATE, "
                sqlStr = sqlStr & " BUSINESS_KIND, "
                sqlStr = sqlStr & " SUBJECT, "
                sqlStr = sqlStr & " HISTORY_CD "
                sqlStr = sqlStr & " FROM "
                sqlStr = sqlStr & " TBL_CUSTOMER_HISTORY "
                sqlStr = sqlStr & " WHERE "
                sqlStr = sqlStr & " CUSTOMER_CD ='" & util.CheckTextEscape(CustomerCdSql).ToString.Trim(Chr(34)) & "'"
                ' Sorting HISTORY_CD in descending order puts the highest code in row 0. The
                ' insert path below relies on this to number the new history entry.
                sqlStr = sqlStr & " ORDER BY HISTORY_CD DESC "

                sqlCn.SelectSql(sqlStr, CustomerHistoryCdDs)

                ' If the customer has no history yet, the else branch inserts with HISTORY_CD '1'.
                If CustomerHistoryCdDs.Tables(0).Rows.Count > 0 Then

                    For Each CustomerHistoryCdDr In CustomerHistoryCdDs.Tables(0).Rows
                        ' Rows whose stored BUSINESS_DATE is not a date are left out of duplicate
                        ' matching.
                        If IsDate(CustomerHistoryCdDr("BUSINESS_DATE")) = False Then
                            Continue For
                        End If
                        Dim db_date As Date = CustomerHistoryCdDr("BUSINESS_DATE")
                        ' Both dates are compared as yyyy/MM/dd text, so a time part in the stored
                        ' value is ignored. A stored value with a time of day still matches a CSV
                        ' date for the same day.
                        Dim db_date_text As String = db_date.ToString("yyyy/MM/dd")

                        ' Converts the CSV text to Date implicitly. This depends on
                        ' CheckDateFormat having already passed for this row.
                        Dim csv_date As Date = result_BusinessDay

                        ' Same day, same kind and same subject identify an existing entry. Because
                        ' the condition uses And rather than AndAlso, all three comparisons are
                        ' evaluated.
                        If db_date_text = csv_date.ToString("yyyy/MM/dd") And CustomerHistoryCdDr("BUSINESS_KIND") = result_BusinessKind And CustomerHistoryCdDr("SUBJECT") = result_Subject Then


                            ' With import_proc_type "2", every matching row gets an UPDATE of
                            ' salesman, group and memo, and the loop continues. In any other mode
                            ' the first match marks the row as already registered and ends the
                            ' loop.
                            If import_proc_type = "2" Then
                                ' The list is empty only before the first UPDATE is added, so the
                                ' two existence calls run once per row, not once per match.
                                If strSqlList.Count = 0 Then
                                    '顧客情報　存在チェック
                                    check_Salesmangorup = ""
                                    check_SalesaMan = ""
                                    checkPersonAndGroupExist(sqlCn, result_salesMan, result_Salesmangroup, check_SalesaMan, check_Salesmangorup)

                                    checkNameExists(sqlCn, "EGS", "販促種類", result_BusinessKind)
                                End If

                                sqlStr = " UPDATE TBL_CUSTOMER_HISTORY "
                                sqlStr = sqlStr & " SET "
                                ' Salesman and group are embedded as read from the CSV, while the
                                ' memo and customer code are escaped again and quote-trimmed.
                                sqlStr = sqlStr & " SALESMAN = '" & result_salesMan & "'"
                                sqlStr = sqlStr & " ,SALESMAN_GROUP_NAME = '" & result_Salesmangroup & "'"
                                sqlStr = sqlStr & " ,MEMO = '" & util.CheckTextEscape(result_Memo).ToString.Trim(Chr(34)) & "'"
                                sqlStr = sqlStr & " WHERE "
                                sqlStr = sqlStr & " CUSTOMER_CD ='" & util.CheckTextEscape(CustomerCdSql).ToString.Trim(Chr(34)) & "'"
                                ' The WHERE clause uses both the customer code and the matched
                                ' row's own HISTORY_CD, so only that row is updated.
                                sqlStr = sqlStr & " AND HISTORY_CD = '" & CustomerHistoryCdDr("HISTORY_CD") & "'"
                                strSqlList.Add(sqlStr)

                            Else
                                registerFlg = True
                                Exit For
                            End If


                        End If
                    Next

                    ' Collected UPDATEs are returned as they are. An empty list here means either
                    ' nothing matched, or a match was found outside update mode.
                    If strSqlList.Count > 0 Then

                        Return strSqlList
                    Else
                        ' Flag set means a duplicate was found outside update mode. That is logged
                        ' and an empty list is returned, so nothing is inserted.
                        If registerFlg = True Then
                            '顧客履歴情報が既に登録されています。登録をスキップしました。
                            errmsg_InsertData = _
                                     "●顧客履歴情報：顧客履歴情報が既に登録されています。登録をスキップしました。[" + _
                                     (rowNumber + 1).ToString + "](" + TimeString + ")"
                            myLog.writeLog(logDir, errmsg_InsertData)
                            Return strSqlList
                        Else

                            '顧客情報　存在チェック
                            check_Salesmangorup = ""
                            check_SalesaMan = ""
                            checkPersonAndGroupExist(sqlCn, result_salesMan, result_Salesmangroup, check_SalesaMan, check_Salesmangorup)

                            checkNameExists(sqlCn, "EGS", "販促種類", result_BusinessKind)

                            sqlSb = New StringBuilder(" INSERT INTO TBL_CUSTOMER_HISTORY ")
                            sqlSb.Append(" ( ")
                            sqlSb.Append(" CUSTOMER_CD, ")
                            sqlSb.Append(" HISTORY_CD, ")
                            sqlSb.Append(" BUSINESS_DATE, ")
                            sqlSb.Append(" BUSINESS_KIND, ")
                            sqlSb.Append(" SUBJECT, ")
                            sqlSb.Append(" SALESMAN, ")
                            sqlSb.Append(" SALESMAN_GROUP_NAME, ")
                            sqlSb.Append(" MEMO ")
                            sqlSb.Append(" ) ")
                            sqlSb.Append(" VALUES ")
                            sqlSb.Append(" ( ")
                            sqlSb.Append(" '" & CustomerCdSql & "', ")
                            ' The new HISTORY_CD is one more than the highest existing code. For
                            ' example, if rows 3, 2 and 1 exist, the insert uses '4'. CInt
                            ' requires the stored code in row 0 to be numeric.
                            sqlSb.Append(" '" & (CInt(CustomerHistoryCdDs.Tables(0).Rows(0).Item("HISTORY_CD")) + 1) & "', ")

                            If util.CheckTextEscape(result_BusinessDay).ToString.Trim(Chr(34)) = "" Then
                                sqlSb.Append(" NULL, ")
                            Else
                                ' The business date is written as the quote-trimmed CSV text with
                                ' " 00:00:00" appended, so the stored value carries a midnight
                                ' time.
                                sqlSb.Append(" '" & util.CheckTextEscape(result_BusinessDay).ToString.Trim(Chr(34)) & " 00:00:00', ")
                            End If

                            sqlSb.Append(" '" & util.CheckTextEscape(result_BusinessKind).ToString.Trim(Chr(34)) & "', ")
                            sqlSb.Append(" '" & util.CheckTextEscape(result_Subject).ToString.Trim(Chr(34)) & "', ")
                            sqlSb.Append(" '" & util.CheckTextEscape(result_salesMan).ToString.Trim(Chr(34)) & "', ")
                            sqlSb.Append(" '" & util.CheckTextEscape(result_Salesmangroup).ToString.Trim(Chr(34)) & "', ")
                            sqlSb.Append(" '" & util.CheckTextEscape(result_Memo).ToString.Trim(Chr(34)) & "' ")
                            sqlSb.Append(" ) ")
                            ' Exactly one INSERT is returned for this row.
                            strSqlList.Add(sqlSb.ToString)
                            Return strSqlList
                        End If
                    End If

                Else

                    '顧客情報　存在チェック
                    check_Salesmangorup = ""
                    check_SalesaMan = ""
                    checkPersonAndGroupExist(sqlCn, result_salesMan, result_Salesmangroup, check_SalesaMan, check_Salesmangorup)

                    checkNameExists(sqlCn, "EGS", "販促種類", result_BusinessKind)

                    sqlSb = New StringBuilder(" INSERT INTO TBL_CUSTOMER_HISTORY ")
                    sqlSb.Append(" ( ")
                    sqlSb.Append(" CUSTOMER_CD, ")
                    sqlSb.Append(" HISTORY_CD, ")
                    sqlSb.Append(" BUSINESS_DATE, ")
                    sqlSb.Append(" BUSINESS_KIND, ")
                    sqlSb.Append(" SUBJECT, ")
                    sqlSb.Append(" SALESMAN, ")
                    sqlSb.Append(" SALESMAN_GROUP_NAME, ")
                    sqlSb.Append(" MEMO ")
                    sqlSb.Append(" ) ")
                    sqlSb.Append(" VALUES ")
                    sqlSb.Append(" ( ")
                    sqlSb.Append(" '" & CustomerCdSql & "', ")
                    ' The customer's first history entry is always numbered '1'.
                    sqlSb.Append(" '1', ")

                    If util.CheckTextEscape(result_BusinessDay).ToString.Trim(Chr(34)) = "" Then
                        sqlSb.Append(" NULL, ")
                    Else
                        sqlSb.Append(" '" & util.CheckTextEscape(result_BusinessDay).ToString.Trim(Chr(34)) & " 00:00:00', ")
                    End If

                    sqlSb.Append(" '" & util.CheckTextEscape(result_BusinessKind).ToString.Trim(Chr(34)) & "', ")
                    sqlSb.Append(" '" & util.CheckTextEscape(result_Subject).ToString.Trim(Chr(34)) & "', ")
                    sqlSb.Append(" '" & util.CheckTextEscape(result_salesMan).ToString.Trim(Chr(34)) & "', ")
                    sqlSb.Append(" '" & util.CheckTextEscape(result_Salesmangroup).ToString.Trim(Chr(34)) & "', ")
                    sqlSb.Append(" '" & util.CheckTextEscape(result_Memo).ToString.Trim(Chr(34)) & "' ")
                    sqlSb.Append(" ) ")
                    strSqlList.Add(sqlSb.ToString)
                    Return strSqlList

                End If
            Else
                '顧客情報または物件情報が登録されていません。

                errmsg_InsertData2 = _
                        "●顧客履歴情報：顧客情報、または物件情報が登録されていません。営業関連情報は、顧客情報、物件情報を登録した後に登録してください。登録をスキップしました。[" + _
                        (rowNumber + 1).ToString + "](" + TimeString + ")"
                ' The customer could not be resolved. The row is logged and an empty list is
                ' returned, so the caller registers nothing.
                myLog.writeLog(logDir, errmsg_InsertData2)
                Return strSqlList
            End If
        End If

        ' Reached only outside check mode when validation failed. The list is still empty at this
        ' point.
        Return strSqlList
    End Function

#End Region

End Class
