Imports System.Text

Partial Public Class ErrCheck

    ''' <summary>
    ''' 診断情報取込CSV
    ''' </summary>
    Public Function InputCheckForDiagnosis(ByRef sqlCn As BaseQuery, ByRef csvRecord As String(), ByRef myLog As Log, ByRef logDir As String, ByRef rowNumber As Integer, import_proc_type As String, ByVal IsCheck As Boolean) As ArrayList

        ' Collects the outcome of every field check. It starts True, and each failed check sets it
        ' False without stopping, so a row with several bad fields logs one message per problem
        ' before the final decision is taken.
        Dim ret As Boolean = True

        ' This list is the method's only result. In check mode it holds a single status string,
        ' "0" for pass or "1" for fail. In import mode it holds zero or more SQL statements for
        ' the caller to run. An empty list means the row was skipped and a log line was already
        ' written, or there was nothing to do.
        Dim arrList As New ArrayList

        ' Supplies the length, phone, date and escaping helpers that every check and SQL fragment
        ' below relies on.
        Dim procData As New Util

        Dim customer_name, customer_tel_number As String
        Dim house_tel_number As String
        Dim diagnosis_date As String
        Dim diagnosis_group_name As String
        Dim diagnosis_person As String
        Dim top_class As String
        Dim bottom_class As String
        Dim contents As String
        Dim log_msg As String

        Dim customer_cd As String
        Dim house_cd As String

        '================================
        '項目数チェック           2011/10/19
        '================================
        If csvRecord.Length <> 9 Then
            ' A row must have exactly nine fields, or none of the index reads below are attempted.
            ' The logged position is rowNumber + 1, so rowNumber 0 is reported as [1], followed by
            ' the current time.
            log_msg = "●診断情報：CSVファイルは正しくありません。登録をスキップしました。[" & (rowNumber + 1).ToString & "](" & TimeString & ")"
            myLog.writeLog(logDir, log_msg)

            ' A malformed row reports "1" in check mode. In import mode it returns an empty list,
            ' so no SQL is produced for it.
            If IsCheck Then
                arrList.Add("1")
            End If
            Return arrList

        End If
        '================================

        '■顧客情報
        '顧客氏名 9
        customer_name = csvRecord(0)
        '顧客電話番号１ 10
        customer_tel_number = csvRecord(1)

        '■物件情報
        '物件電話番号 10
        house_tel_number = csvRecord(2)

        '■診断情報
        '診断日 10
        diagnosis_date = csvRecord(3)
        '診断担当者グループ名 25
        diagnosis_group_name = csvRecord(4)
        '診断担当者名 25
        diagnosis_person = csvRecord(5)
        '診断項目(左)分類 25
        top_class = csvRecord(6)
        '診断項目(右)分類 25
        bottom_class = csvRecord(7)
        '診断内容 200
        contents = csvRecord(8)

        '必須項目チェック
        If customer_name = "" Then
            ' Required-field checks cover indexes 0 to 7. Only the contents field (index 8) may be
            ' empty. Each empty field logs its own message and clears ret, but checking continues.
            log_msg = "診断情報：顧客氏名が入力されてません。登録をスキップしました。[" & (rowNumber + 1).ToString & "](" & TimeString & ")"
            myLog.writeLog(logDir, log_msg)
            ret = False
        End If
        If customer_tel_number = "" Then
            log_msg = "診断情報：顧客電話番号1が入力されてません。登録をスキップしました。[" & (rowNumber + 1).ToString & "](" & TimeString & ")"
            myLog.writeLog(logDir, log_msg)
            ret = False
        End If
        If house_tel_number = "" Then
            log_msg = "診断情報：物件電話番号が入力されてません。登録をスキップしました。[" & (rowNumber + 1).ToString & "](" & TimeString & ")"
            myLog.writeLog(logDir, log_msg)
            ret = False
        End If
        If diagnosis_date = "" Then
            log_msg = "診断情報：診断日が入力されてません。登録をスキップしました。[" & (rowNumber + 1).ToString & "](" & TimeString & ")"
            myLog.writeLog(logDir, log_msg)
            ret = False
        End If
        If diagnosis_group_name = "" Then
            log_msg = "診断情報：診断担当者グループ名が入力されてません。登録をスキップしました。[" & (rowNumber + 1).ToString & "](" & TimeString & ")"
            myLog.writeLog(logDir, log_msg)
            ret = False
        End If
        If diagnosis_person = "" Then
            log_msg = "診断情報：診断担当者名が入力されてません。登録をスキップしました。[" & (rowNumber + 1).ToString & "](" & TimeString & ")"
            myLog.writeLog(logDir, log_msg)
            ret = False
        End If
        If top_class = "" Then
            log_msg = "診断情報：診断項目(左)が入力されてません。登録をスキップしました。[" & (rowNumber + 1).ToString & "](" & TimeString & ")"
            myLog.writeLog(logDir, log_msg)
            ret = False
        End If
        If bottom_class = "" Then
            log_msg = "診断情報：診断項目(右)が入力されてません。登録をスキップしました。[" & (rowNumber + 1).ToString & "](" & TimeString & ")"
            myLog.writeLog(logDir, log_msg)
            ret = False
        End If

        '文字数チェック
        If procData.CheckLength(customer_name, 40) = False Then
            ' Length limits per field: name 40, both phone numbers 15, date 10, the four
            ' classification and person fields 25, contents 200. A failure is logged as exceeding
            ' the stated limit.
            log_msg = "診断情報：顧客氏名の文字数が制限(40)を超えています。登録をスキップしました。[" & (rowNumber + 1).ToString & "](" & TimeString & ")"
            myLog.writeLog(logDir, log_msg)
            ret = False
        End If
        If procData.CheckLength(customer_tel_number, 15) = False Then
            log_msg = "診断情報：顧客電話番号1の文字数が制限(15)を超えています。登録をスキップしました。[" & (rowNumber + 1).ToString & "](" & TimeString & ")"
            myLog.writeLog(logDir, log_msg)
            ret = False
        End If
        If procData.CheckLength(house_tel_number, 15) = False Then
            log_msg = "診断情報：物件電話番号の文字数が制限(15)を超えています。登録をスキップしました。[" & (rowNumber + 1).ToString & "](" & TimeString & ")"
            myLog.writeLog(logDir, log_msg)
            ret = False
        End If
        If procData.CheckLength(diagnosis_date, 10) = False Then
            log_msg = "診断情報：診断日の文字数が制限(10)を超えています。登録をスキップしました。[" & (rowNumber + 1).ToString & "](" & TimeString & ")"
            myLog.writeLog(logDir, log_msg)
            ret = False
        End If
        If procData.CheckLength(top_class, 25) = False Then
            log_msg = "診断情報：診断項目(左)の文字数が制限(25)を超えています。登録をスキップしました。[" & (rowNumber + 1).ToString & "](" & TimeString & ")"
            myLog.writeLog(logDir, log_msg)
            ret = False
        End If
        If procData.CheckLength(bottom_class, 25) = False Then
            log_msg = "診断情報：診断項目(右)の文字数が制限(25)を超えています。登録をスキップしました。[" & (rowNumber + 1).ToString & "](" & TimeString & ")"
            myLog.writeLog(logDir, log_msg)
            ret = False
        End If
        If procData.CheckLength(diagnosis_group_name, 25) = False Then
            log_msg = "診断情報：診断担当者グループ名の文字数が制限(25)を超えています。登録をスキップしました。[" & (rowNumber + 1).ToString & "](" & TimeString & ")"
            myLog.writeLog(logDir, log_msg)
            ret = False
        End If
        If procData.CheckLength(diagnosis_person, 25) = False Then
            log_msg = "診断情報：診断担当者名の文字数が制限(25)を超えています。登録をスキップしました。[" & (rowNumber + 1).ToString & "](" & TimeString & ")"
            myLog.writeLog(logDir, log_msg)
            ret = False
        End If
        If procData.CheckLength(contents, 200) = False Then
            log_msg = "診断情報：診断内容の文字数が制限(200)を超えています。登録をスキップしました。[" & (rowNumber + 1).ToString & "](" & TimeString & ")"
            myLog.writeLog(logDir, log_msg)
            ret = False
        End If

        'フォーマットチェック
        If procData.CheckPhoneFormat(customer_tel_number) = False Then
            ' Format checks for both phone numbers and the diagnosis date. What counts as valid is
            ' decided entirely by the Util helpers.
            log_msg = "診断情報：顧客電話番号1のフォーマットに不備があります。登録をスキップしました。[" & (rowNumber + 1).ToString & "](" & TimeString & ")"
            myLog.writeLog(logDir, log_msg)
            ret = False
        End If
        If procData.CheckPhoneFormat(house_tel_number) = False Then
            log_msg = "診断情報：物件電話番号のフォーマットに不備があります。登録をスキップしました。[" & (rowNumber + 1).ToString & "](" & TimeString & ")"
            myLog.writeLog(logDir, log_msg)
            ret = False
        End If
        If procData.CheckDateFormat(diagnosis_date) = False Then
            log_msg = "診断情報：診断日のフォーマットに不備があります。登録をスキップしました。[" & (rowNumber + 1).ToString & "](" & TimeString & ")"
            myLog.writeLog(logDir, log_msg)
            ret = False
        End If

        ' Check mode ends here and never touches the database. For example, a row whose only
        ' problem is a 16-character phone number returns {"1"}, and a row that passes everything
        ' returns {"0"}.
        If IsCheck Then
            If ret Then
                arrList.Add("0")
            Else
                arrList.Add("1")
            End If
            Return arrList
        End If

        '相関チェック
        If ret Then

            ' The house lookup takes the customer code just found, so the two calls must run in
            ' this order. A result of "0" is treated below as not registered.
            customer_cd = GetCustomerCd(sqlCn, customer_tel_number, customer_name)
            house_cd = GetHouseCd(sqlCn, house_tel_number, customer_cd)

            ' Both codes must resolve before any duplicate test or SQL generation. Otherwise the
            ' row is logged and skipped further down.
            If customer_cd <> "0" And house_cd <> "0" Then

                Dim sql As String = ""
                Dim ds As New DataSet
                Dim ds1 As New DataSet

                '重複チェック
                'SP-822 start
                'SP-882 start
                sql = " SELECT "
                ' The duplicate test matches customer, house, the date at midnight, group, person,
                ' and both classifications. Contents is deliberately left out, so a re-imported
                ' row with changed contents still counts as the same record. Text values are
                ' escaped, then any surrounding double quotes (Chr(34)) are trimmed before being
                ' quoted in single quotes.
                sql += " SEQUENCE_NUM "
                sql += " FROM "
                sql += " TBL_DIAGNOSIS "
                sql += " WHERE "
                sql += " CUSTOMER_CD = '" & customer_cd & "' "
                sql += " AND HOUSE_CD = '" & house_cd & "'"
                sql += " AND DIAGNOSIS_DATE = '" & procData.CheckTextEscape(diagnosis_date).ToString.Trim(Chr(34)) & " 00:00:00' "
                sql += " AND DIAGNOSIS_GROUP_NAME = '" & procData.CheckTextEscape(diagnosis_group_name).ToString.Trim(Chr(34)) & "'"
                sql += " AND DIAGNOSIS_PERSON = '" & procData.CheckTextEscape(diagnosis_person).ToString.Trim(Chr(34)) & "'"
                sql += " AND TOP_CLASS = '" & procData.CheckTextEscape(top_class).ToString.Trim(Chr(34)) & "'"
                sql += " AND BOTTOM_CLASS = '" & procData.CheckTextEscape(bottom_class).ToString.Trim(Chr(34)) & "'"
                'SP-882 end
                'SP-822 end
                Call sqlCn.SelectSql(sql, ds1)

                '登録時
                If ds1.Tables(0).Rows.Count > 0 Then
                    '更新のみ処理の場合
                    If import_proc_type = "2" Then
                        ' With import_proc_type "2", each matching row gets its own UPDATE keyed
                        ' by its SEQUENCE_NUM, and only CONTENTS is rewritten. If two stored rows
                        ' match, two statements are returned. They are built here and run by the
                        ' caller.
                        For Each dr1 As DataRow In ds1.Tables(0).Rows
                            sql = " UPDATE "
                            sql += " TBL_DIAGNOSIS "
                            sql += " SET "
                            sql += " CONTENTS = '" & procData.CheckTextEscape(contents).ToString.Trim(Chr(34)) & "'"
                            sql += " WHERE "
                            sql += " CUSTOMER_CD = '" & customer_cd & "' "
                            sql += " AND HOUSE_CD = '" & house_cd & "'"
                            sql += " AND SEQUENCE_NUM = '" & dr1("SEQUENCE_NUM") & "'"

                            arrList.Add(sql)
                        Next

                        Return arrList
                    Else
                        ' For any other import type, an existing match means the row is logged as
                        ' already registered and an empty list is returned. Duplicates are
                        ' therefore never inserted.
                        log_msg = "●診断情報：診断情報が既に登録されています。登録をスキップしました。[" & (rowNumber + 1).ToString & "](" & TimeString & ")"
                        myLog.writeLog(logDir, log_msg)

                        Return arrList
                    End If
                Else

                    '同じ顧客・物件の診断情報が登録されていない場合はSEQUENCE_NUM=1にセットしてインサート
                    '同じ顧客・物件の診断情報がすでに登録されている場合は最大値+1にセットしてインサート
                    sql = " SELECT "
                    ' Reads every sequence number for this customer and house in descending order,
                    ' so row 0 holds the current maximum. That value feeds the next-number
                    ' calculation in the insert below.
                    sql += " SEQUENCE_NUM "
                    sql += " FROM "
                    sql += " TBL_DIAGNOSIS "
                    sql += " WHERE "
                    sql += " CUSTOMER_CD = '" & procData.CheckTextEscape(customer_cd).ToString.Trim(Chr(34)) & "'"
                    sql += " AND HOUSE_CD = '" & procData.CheckTextEscape(house_cd).ToString.Trim(Chr(34)) & "'"
                    sql += " ORDER BY SEQUENCE_NUM DESC "

                    'SQL実行
                    Call sqlCn.SelectSql(sql, ds)

                    '【新規登録】
                    If ds.Tables(0).Rows.Count > 0 Then

                        ' Inserts with the maximum plus one. For example, stored numbers 1, 2 and
                        ' 5 put 5 in row 0, and the new row gets '6'. The number is read when the
                        ' statement is built, so it reflects only rows already in the table at
                        ' that moment.
                        Dim sqlInsert As StringBuilder
                        sqlInsert = New StringBuilder(" INSERT INTO TBL_DIAGNOSIS ")
                        sqlInsert.Append(" ( ")
                        sqlInsert.Append(" CUSTOMER_CD, ")
                        sqlInsert.Append(" HOUSE_CD, ")
                        sqlInsert.Append(" SEQUENCE_NUM, ")
                        sqlInsert.Append(" DIAGNOSIS_DATE, ")
                        sqlInsert.Append(" TOP_CLASS, ")
                        sqlInsert.Append(" BOTTOM_CLASS, ")
                        sqlInsert.Append(" CONTENTS, ")
                        sqlInsert.Append(" DIAGNOSIS_PERSON, ")
                        sqlInsert.Append(" DIAGNOSIS_GROUP_NAME ")
                        sqlInsert.Append(" ) ")
                        sqlInsert.Append(" VALUES ")
                        sqlInsert.Append(" ( ")
                        sqlInsert.Append(" '" & customer_cd & "', ")
                        sqlInsert.Append(" '" & house_cd & "', ")
                        sqlInsert.Append(" '" & CInt(ds.Tables(0).Rows(0).Item("SEQUENCE_NUM")) + 1 & "', ")

                        ' Writes NULL when the escaped, quote-trimmed date is empty. Otherwise the
                        ' date gets a 00:00:00 suffix, the same form the duplicate query compares
                        ' against, so a later import of the same row will find it.
                        If procData.CheckTextEscape(diagnosis_date).ToString.Trim(Chr(34)) = "" Then
                            sqlInsert.Append(" NULL, ")
                        Else
                            sqlInsert.Append(" '" & procData.CheckTextEscape(diagnosis_date).ToString.Trim(Chr(34)) & " 00:00:00', ")
                        End If

                        sqlInsert.Append(" '" & procData.CheckTextEscape(top_class).ToString.Trim(Chr(34)) & "', ")
                        sqlInsert.Append(" '" & procData.CheckTextEscape(bottom_class).ToString.Trim(Chr(34)) & "', ")
                        sqlInsert.Append(" '" & procData.CheckTextEscape(contents).ToString.Trim(Chr(34)) & "', ")
                        sqlInsert.Append(" '" & procData.CheckTextEscape(diagnosis_person).ToString.Trim(Chr(34)) & "', ")
                        sqlInsert.Append(" '" & procData.CheckTextEscape(diagnosis_group_name).ToString.Trim(Chr(34)) & "' ")
                        sqlInsert.Append(" ) ")

                        ' Exactly one INSERT statement is returned for the caller to execute.
                        arrList.Add(sqlInsert.ToString)

                        Return arrList

                    Else

                        'インサート文を作成
                        Dim sqlInsert As StringBuilder
                        ' No earlier diagnosis exists for this customer and house, so the sequence
                        ' starts at '1'. The column order and value formatting mirror the
                        ' max-plus-one branch, so any column change must be made in both places.
                        sqlInsert = New StringBuilder(" INSERT INTO TBL_DIAGNOSIS ")
                        sqlInsert.Append(" ( ")
                        sqlInsert.Append(" CUSTOMER_CD, ")
                        sqlInsert.Append(" HOUSE_CD, ")
                        sqlInsert.Append(" SEQUENCE_NUM, ")
                        sqlInsert.Append(" DIAGNOSIS_DATE, ")
                        sqlInsert.Append(" TOP_CLASS, ")
                        sqlInsert.Append(" BOTTOM_CLASS, ")
                        sqlInsert.Append(" CONTENTS, ")
                        sqlInsert.Append(" DIAGNOSIS_PERSON, ")
                        sqlInsert.Append(" DIAGNOSIS_GROUP_NAME ")
                        sqlInsert.Append(" ) ")
                        sqlInsert.Append(" VALUES ")
                        sqlInsert.Append(" ( ")
                        sqlInsert.Append(" '" & customer_cd & "', ")
                        sqlInsert.Append(" '" & house_cd & "', ")
                        sqlInsert.Append(" '1', ")

                        ' Same date handling as the other insert branch: NULL for an empty escaped
                        ' value, otherwise the date at midnight.
                        If procData.CheckTextEscape(diagnosis_date).ToString.Trim(Chr(34)) = "" Then
                            sqlInsert.Append(" NULL, ")
                        Else
                            sqlInsert.Append(" '" & procData.CheckTextEscape(diagnosis_date).ToString.Trim(Chr(34)) & " 00:00:00', ")
                        End If

                        sqlInsert.Append(" '" & procData.CheckTextEscape(top_class).ToString.Trim(Chr(34)) & "', ")
                        sqlInsert.Append(" '" & procData.CheckTextEscape(bottom_class).ToString.Trim(Chr(34)) & "', ")
                        sqlInsert.Append(" '" & procData.CheckTextEscape(contents).ToString.Trim(Chr(34)) & "', ")
                        sqlInsert.Append(" '" & procData.CheckTextEscape(diagnosis_person).ToString.Trim(Chr(34)) & "', ")
                        sqlInsert.Append(" '" & procData.CheckTextEscape(diagnosis_group_name).ToString.Trim(Chr(34)) & "' ")
                        sqlInsert.Append(" ) ")

                        ' Again a single INSERT for the caller to execute.
                        arrList.Add(sqlInsert.ToString)

                        Return arrList

                    End If

                End If

            Else
                ' Either the customer or the house lookup returned "0". The row is logged with a
                ' note that customer and property data must be imported first, and an empty list
                ' is returned.
                log_msg = "●診断情報：顧客情報、または物件情報が登録されていません。営業関連情報は、顧客情報、物件情報を登録した後に登録してください。登録をスキップしました。[" & (rowNumber + 1).ToString & "](" & TimeString & ")"
                myLog.writeLog(logDir, log_msg)
                Return arrList
            End If

        End If

        ' Reached in import mode only when some validation failed. Every failure has already been
        ' logged, so the empty list simply tells the caller there is nothing to execute for this
        ' row.
        Return arrList

    End Function

End Class
