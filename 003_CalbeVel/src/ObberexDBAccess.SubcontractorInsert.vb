Option Strict Off
Option Explicit On

Imports System.Data.SqlClient

Partial Public Class ObberexDBAccess

#Region "SubcontractorInsert() メソッド - 協力業者情報"
    ''' <summary>
    ''' 協力業者情報テーブル登録処理
    ''' </summary>
    ''' <param name="sqlCn">ベースクエリオブジェクト</param>
    ''' <param name="csvRecords">CSVテーブル</param>
    Public Sub SubcontractorInsert( _
                                    ByRef sqlCn As BaseQuery, _
                                    ByRef csvRecords As ArrayList, _
                                    ByRef filePath As String, _
                                    ByRef procCount As Integer)

        Dim utility As New Util
        Dim checker As New ErrCheck
        Dim ds As DataSet
        Dim strPhoneNumber As String
        Dim code As String
        Dim houseCd As String
        Dim strLogDireName As String = System.IO.Path.GetDirectoryName(filePath)
        Dim logger As Log = New Log
        Dim sbSql As New System.Text.StringBuilder
        ' SET ANSI_DEFAULTS OFF is sent on the same connection before any query, so every later
        ' SELECT, UPDATE and INSERT in this method runs under those session settings.
        sbSql.Append("SET ANSI_DEFAULTS OFF")
        sqlCn.ExecSql(sbSql.ToString())

        ' Holds 1-based CSV row numbers as strings, such as "3" for csvRecords(2). The second pass
        ' tests skip.Contains((recordIdx + 1).ToString), so entries must keep exactly this format.
        ' A row may be added more than once, which is harmless.
        Dim skip As New ArrayList
        ' Keys start with "CSV|", "DB_CUS|", "DB_HOUSE|" or "DB_SUBCONTRACTOR|". Each value is a
        ' pipe-joined list of 1-based row numbers, for example "3|7", that is split again after
        ' the first pass.
        Dim dupl As New Hashtable

        Dim startRecordIdx As Integer = 0

        Dim endRecordIdx As Integer = csvRecords.Count - 1

        ' First pass: only detects problems and fills skip and dupl. It writes nothing to the
        ' database; inserts and updates happen in the second loop.
        For recordIdx = startRecordIdx To endRecordIdx

            ' A record whose field count differs from the TBL_MST_COMPANY column count is skipped
            ' before any field is indexed, so the fixed column indexes used below cannot run past
            ' the end.
            If csvRecords(recordIdx).Length <> DefForImportCsv.eColumns.TBL_MST_COMPANY Then

                skip.Add((recordIdx + 1).ToString())
                Dim strMsgErrValueCap5 As String = "●協力業者情報：CSVファイルは正しくありません。登録をスキップしました。[" + (recordIdx + 1).ToString() + "](" + TimeString + ")"
                logger.writeLog(strLogDireName, strMsgErrValueCap5)
                Continue For
            End If

            ' Starts True and is handed to all three checks. The record is skipped only if the
            ' flag is False after every check has run, so one failing check does not stop the
            ' others.
            Dim existRequired As Boolean = True

            checker.CheckMstSubContractor(csvRecords(recordIdx), logger, strLogDireName, recordIdx, existRequired)
            checker.CheckLengthSubContractor(csvRecords(recordIdx), logger, strLogDireName, recordIdx, existRequired)
            checker.CheckFormatSubContractor(csvRecords(recordIdx), logger, strLogDireName, recordIdx, existRequired)

            If Not existRequired Then
                skip.Add((recordIdx + 1).ToString())
                Continue For
            End If

            Dim csvcustomerName As String
            Dim csvPhone As String
            Dim csvHousePhone As String
            Dim csvkoujimei As String
            Dim csvGyousyu As String
            Dim csvCompany As String
            Dim csvPerson As String
            Dim csvSubconPhone As String
            Dim csvMemo As String
            Dim CsvIdx As String
            Dim DBCusIdx As String
            Dim DBHouseIdx As String
            Dim DBSubcontractorIdx As String

            ' Duplicate detection runs only when import_proc_type is "2". In other modes dupl
            ' stays empty, and only malformed or invalid rows are skipped.
            If Me.import_proc_type = "2" Then
                ' Columns 0, 1, 2, 3 and 5 are only stripped of surrounding double quotes. Columns
                ' 4, 6, 7 and 9 also go through CheckTextEscape. Column 8, the order amount, is
                ' left out of every key.
                csvcustomerName = csvRecords(recordIdx)(0).ToString().Trim(""""c)
                csvPhone = csvRecords(recordIdx)(1).ToString().Trim(""""c)
                csvHousePhone = csvRecords(recordIdx)(2).ToString().Trim(""""c)
                csvkoujimei = csvRecords(recordIdx)(3).ToString().Trim(""""c)

                csvGyousyu = utility.CheckTextEscape(csvRecords(recordIdx)(4).ToString().Trim(""""c))
                csvCompany = csvRecords(recordIdx)(5).ToString().Trim(""""c)
                csvPerson = utility.CheckTextEscape(csvRecords(recordIdx)(6).ToString().Trim(""""c))
                csvSubconPhone = utility.CheckTextEscape(csvRecords(recordIdx)(7).ToString().Trim(""""c))
                csvMemo = utility.CheckTextEscape(csvRecords(recordIdx)(9).ToString().Trim(""""c))

                ' Because column 8 is not part of the key, two rows that differ only in order
                ' amount produce the same CsvIdx and count as CSV duplicates.
                CsvIdx = "CSV" + _
                "|" + csvcustomerName + _
                "|" + csvPhone + _
                "|" + csvHousePhone + _
                "|" + csvkoujimei + _
                "|" + csvGyousyu + _
                "|" + csvCompany + _
                "|" + csvPerson + _
                "|" + csvSubconPhone + _
                "|" + csvMemo

                ' Collects every row number that shares the same key. For example, identical rows
                ' 3 and 7 give the value "3|7", and later both rows are skipped.
                If Not dupl.ContainsKey(CsvIdx) Then
                    dupl.Add(CsvIdx, (recordIdx + 1).ToString())
                Else
                    dupl(CsvIdx) = dupl(CsvIdx) & "|" & (recordIdx + 1).ToString()
                End If

                ' Each DB key is built per record, but two rows with the same fields share one
                ' key, so all their row numbers end up under it.
                DBCusIdx = "DB_CUS|" + csvcustomerName + _
                "|" + csvPhone

                DBHouseIdx = "DB_HOUSE|" + csvcustomerName + "|" + csvPhone + "|" + csvHousePhone

                DBSubcontractorIdx = "DB_SUBCONTRACTOR" + _
                "|" + csvcustomerName + _
                "|" + csvPhone + _
                "|" + csvHousePhone + _
                "|" + csvkoujimei + _
                "|" + csvGyousyu + _
                "|" + csvCompany + _
                "|" + csvPerson + _
                "|" + csvSubconPhone + _
                "|" + csvMemo

                'データベースの重複チェック 
                Dim DBDupl As New System.Text.StringBuilder
                ' Looks up the customer by phone and name, doubling single quotes. More than one
                ' match means the customer is ambiguous. Exactly one match continues the checks.
                ' No match records nothing here.
                DBDupl.Append(" SELECT CUSTOMER_CD FROM TBL_CUSTOMER WHERE PHONE='" + csvPhone.Replace("'", "''") + "' AND NAME = '" + csvcustomerName.Replace("'", "''") + "'")
                ds = New DataSet
                sqlCn.SelectSql(DBDupl.ToString, ds)
                If ds.Tables(0).Rows.Count > 1 Then
                    If Not dupl.ContainsKey(DBCusIdx) Then
                        dupl.Add(DBCusIdx, (recordIdx + 1).ToString())
                    Else
                        dupl(DBCusIdx) = dupl(DBCusIdx) & "|" & (recordIdx + 1).ToString()
                    End If

                ElseIf ds.Tables(0).Rows.Count = 1 Then
                    ' Despite its name, strPhoneNumber now holds the customer's CUSTOMER_CD. The
                    ' house and business queries below filter on it.
                    strPhoneNumber = ds.Tables(0).Rows(0)("CUSTOMER_CD")

                    DBDupl = New System.Text.StringBuilder

                    DBDupl.Append(" SELECT ")
                    DBDupl.Append(" HOUSE_CD ")
                    DBDupl.Append(" FROM ")
                    DBDupl.Append(" TBL_HOUSE ")
                    DBDupl.Append(" WHERE ")
                    DBDupl.Append(" CUSTOMER_CD ='" + strPhoneNumber + "'")
                    ' The house is matched on customer code and the house phone from column 2. As
                    ' with the customer, more than one hit marks every row with this key for
                    ' skipping.
                    DBDupl.Append(" AND PHONE = '" + csvHousePhone.Replace("'", "''") + "' ")

                    ds = New DataSet
                    sqlCn.SelectSql(DBDupl.ToString, ds)
                    If ds.Tables(0).Rows.Count > 1 Then
                        If Not dupl.ContainsKey(DBHouseIdx) Then
                            dupl.Add(DBHouseIdx, (recordIdx + 1).ToString())
                        Else
                            dupl(DBHouseIdx) = dupl(DBHouseIdx) & "|" & (recordIdx + 1).ToString()
                        End If

                    ElseIf ds.Tables(0).Rows.Count = 1 Then
                        houseCd = ds.Tables(0).Rows(0)("HOUSE_CD")

                        DBDupl = New System.Text.StringBuilder

                        ' Finds the businesses for this customer and house whose estimate has the
                        ' CSV construction name. The query can return several rows, and each one
                        ' is checked below.
                        DBDupl.Append(" SELECT ")
                        DBDupl.Append(" A.BUSINESS_CD ")
                        DBDupl.Append(" FROM ")
                        DBDupl.Append(" TBL_BUSINESS A ")
                        DBDupl.Append(" INNER JOIN TBL_ESTIMATE B ")
                        DBDupl.Append(" ON A.BUSINESS_CD = B.BUSINESS_CD ")
                        DBDupl.Append(" AND B.CONSTRUCTION_NAME = '" + csvkoujimei.Replace("'", "''") + "'")
                        DBDupl.Append(" WHERE ")
                        DBDupl.Append(" A.CUSTOMER_CD = '" + strPhoneNumber + "' ")
                        DBDupl.Append(" AND A.HOUSE_CD = '" + houseCd + "'")

                        ds = New DataSet
                        sqlCn.SelectSql(DBDupl.ToString, ds)

                        ' For each matching business, counts existing subcontractor rows that
                        ' match all key fields. If there is no business, nothing is recorded and
                        ' the second pass decides.
                        For Each drBusiness As DataRow In ds.Tables(0).Rows
                            DBDupl = New System.Text.StringBuilder

                            DBDupl.Append(" SELECT SEQUENCE_NUM FROM TBL_SUBCONTRACTOR ")
                            DBDupl.Append(" WHERE BUSINESS_CD = '" & drBusiness("BUSINESS_CD") & "' ")
                            ' csvGyousyu, csvPerson, csvSubconPhone and csvMemo were already
                            ' passed through CheckTextEscape above, so they are appended without
                            ' Replace. Only csvCompany has its quotes doubled here.
                            DBDupl.Append(" AND GYOUSYU = '" + csvGyousyu + "' ")
                            DBDupl.Append(" AND SUBCONTRACTOR_NAME = '" + csvCompany.Replace("'", "''") + "' ")
                            DBDupl.Append(" AND PERSON = '" + csvPerson + "' ")
                            DBDupl.Append(" AND PHONE = '" + csvSubconPhone + "' ")
                            DBDupl.Append(" AND MEMO = '" + csvMemo + "' ")

                            Dim DSSubcon As New DataSet
                            sqlCn.SelectSql(DBDupl.ToString, DSSubcon)
                            ' More than one matching subcontractor row in any single business
                            ' marks the record. Exit For stops at the first such business because
                            ' the key only needs to be recorded once per row.
                            If DSSubcon.Tables(0).Rows.Count > 1 Then
                                If Not dupl.ContainsKey(DBSubcontractorIdx) Then
                                    dupl.Add(DBSubcontractorIdx, (recordIdx + 1).ToString())
                                Else
                                    dupl(DBSubcontractorIdx) = dupl(DBSubcontractorIdx) & "|" & (recordIdx + 1).ToString()
                                End If
                                Exit For
                            End If
                        Next
                    End If
                End If
            End If
        Next

        If Me.import_proc_type = "2" Then
            ' Hashtable enumeration order is not defined, so the log entries written here may not
            ' follow CSV row order.
            For Each kv As DictionaryEntry In dupl
                Dim sKey As String = kv.Key
                Dim sValue As String = kv.Value

                If sKey.StartsWith("CSV|") Then
                    Dim arrValue() As String = sValue.Split("|"c)

                    ' A CSV key counts as a duplicate only when two or more rows share it. When it
                    ' does, every listed row is skipped, including the first occurrence, so none
                    ' of the copies is imported.
                    If arrValue.Length > 1 Then

                        For Each strCsvLine As String In arrValue
                            skip.Add(strCsvLine)
                            Dim strMsgErr61 As String = "●協力業者情報：CSVファイルに同じ重複キーのデータが２件以上入力されています。登録をスキップしました。[" + strCsvLine + "](" + TimeString + ")"
                            logger.writeLog(strLogDireName, strMsgErr61)
                        Next

                    End If
                ElseIf sKey.StartsWith("DB_CUS|") Then
                    ' A DB_ key exists only after a lookup returned more than one row, so every
                    ' row number stored under it is skipped, even if only one CSV row produced the
                    ' key.
                    Dim arrValue() As String = sValue.Split("|"c)

                    For Each strCsvLine As String In arrValue
                        skip.Add(strCsvLine)
                        Dim strMsgErr61 As String = "●協力業者情報：顧客情報がデータベースに同じ重複キーのデータが２件以上登録されています。登録をスキップしました。[" + strCsvLine + "](" + TimeString + ")"
                        logger.writeLog(strLogDireName, strMsgErr61)
                    Next
                ElseIf sKey.StartsWith("DB_HOUSE|") Then
                    Dim arrValue() As String = sValue.Split("|"c)

                    For Each strCsvLine As String In arrValue
                        skip.Add(strCsvLine)
                        Dim strMsgErr61 As String = "●協力業者情報：物件情報がデータベースに同じ重複キーのデータが２件以上登録されています。登録をスキップしました。[" + strCsvLine + "](" + TimeString + ")"
                        logger.writeLog(strLogDireName, strMsgErr61)
                    Next
                ElseIf sKey.StartsWith("DB_SUBCONTRACTOR|") Then
                    Dim arrValue() As String = sValue.Split("|"c)

                    For Each strCsvLine As String In arrValue
                        skip.Add(strCsvLine)
                        Dim strMsgErr61 As String = "●協力業者情報：協力業者情報がデータベースに同じ重複キーのデータが２件以上登録されています。登録をスキップしました。[" + strCsvLine + "](" + TimeString + ")"
                        logger.writeLog(strLogDireName, strMsgErr61)
                    Next
                End If
            Next
        End If


        Dim startRecord As Integer = 0

        Dim endRecord As Integer = csvRecords.Count - 1

        ' Second pass: processes every row not placed in skip, whether it was skipped for a bad
        ' column count, a failed check or a duplicate key.
        For recordIdx = startRecord To endRecord

            If skip.Contains((recordIdx + 1).ToString) Then
                Continue For
            End If

            ' These raw values, with quotes trimmed but no escaping, are passed to the lookup
            ' helpers below.
            Dim strCustomerPhone As String = csvRecords(recordIdx)(1).ToString().Trim(""""c)
            Dim strCustomerName As String = csvRecords(recordIdx)(0).ToString().Trim(""""c)
            Dim strHousePhone As String = csvRecords(recordIdx)(2).ToString().Trim(""""c)
            Dim strkoujimei As String = csvRecords(recordIdx)(3).ToString().Trim(""""c)
            Dim strSubconName As String = csvRecords(recordIdx)(5).ToString().Trim(""""c)

            '重複を避けるため、customerCd作る
            strPhoneNumber = GetCustomerCd(sqlCn, strCustomerPhone, strCustomerName)
            ' The order matters. The customer code from GetCustomerCd selects the house, and both
            ' codes together with the construction name select the businesses.
            houseCd = GetHouseCd(sqlCn, strHousePhone, strPhoneNumber)

            Dim listBusinessCdHavingDupSubCon As New ArrayList
            ' The return value is tested only against the two codes below. Afterwards the variable
            ' code is reused as the loop variable over listBusinessCdHavingDupSubCon.
            code = GetCodeBusiness(sqlCn, strPhoneNumber, houseCd, strkoujimei, listBusinessCdHavingDupSubCon)

            ' Going by the log messages, "0" means no business is registered and "-1" means the
            ' construction name does not match a registered one. Both skip the row without
            ' counting it.
            If code = "0" Then
                Dim strMsgErrStrValueCap10 As String = "●協力業者情報：営業情報が登録されていません。協力業者情報は、営業情報を登録した後に登録してください。登録をスキップしました。[" + (recordIdx + 1).ToString() + "](" + TimeString + ")"
                logger.writeLog(strLogDireName, strMsgErrStrValueCap10)
                Continue For
            End If

            If code = "-1" Then
                Dim strMsgErrStrValueCap11 As String = "●協力業者情報：工事名が登録されていません。協力業者情報は、営業情報登録の工事名と同一の工事名を記述してください。登録をスキップしました。[" + (recordIdx + 1).ToString() + "](" + TimeString + ")"
                logger.writeLog(strLogDireName, strMsgErrStrValueCap11)
                Continue For
            End If

            ' Called for every row that reaches this point, before any insert or update for that
            ' row.
            checkSubconstractorExist(sqlCn, strSubconName)

            '業種
            checkNameMasterExists(sqlCn, "GYS", "業種", csvRecords(recordIdx)(4).ToString().Trim(""""c))

            ' Set to 1 once any UPDATE or INSERT runs for this row. For example, a row that
            ' touches three businesses still adds only 1 to procCount.
            Dim flginsascucces As Integer = 0

            ' Each business found for the customer, house and construction name is handled on its
            ' own. If the list is empty, nothing is written and the row is not counted.
            For Each code In listBusinessCdHavingDupSubCon
                Dim listSequenceNumDupSubCon As New ArrayList
                Dim gyousyu As String = utility.CheckTextEscape(csvRecords(recordIdx)(4).ToString().Trim(""""c))
                Dim subconName As String = utility.CheckTextEscape(csvRecords(recordIdx)(5).ToString().Trim(""""c))
                Dim person As String = utility.CheckTextEscape(csvRecords(recordIdx)(6).ToString().Trim(""""c))
                Dim phone As String = utility.CheckTextEscape(csvRecords(recordIdx)(7).ToString().Trim(""""c))
                Dim memo As String = utility.CheckTextEscape(csvRecords(recordIdx)(9).ToString().Trim(""""c))

                '協力業者情報にのデータを重複を確認する
                If Not OverlapSubcontractor(sqlCn, code, gyousyu, subconName, person, phone, memo, logger, strLogDireName, recordIdx, listSequenceNumDupSubCon) Then
                    Dim jsearch As Integer
                    ' Outside mode "2", a matching subcontractor row leaves the database unchanged
                    ' and the row is not counted.
                    If Me.import_proc_type = "2" Then
                        For jsearch = 0 To listSequenceNumDupSubCon.Count - 1
                            sbSql = New System.Text.StringBuilder

                            sbSql.Append(" UPDATE TBL_SUBCONTRACTOR ")
                            sbSql.Append(" SET ")
                            ' Only ORDER_MONEY is overwritten. The other columns are the ones used
                            ' to match the row, so they already equal the CSV values.
                            sbSql.Append(" ORDER_MONEY = '" + utility.CheckTextEscape(csvRecords(recordIdx)(8).ToString().Trim(""""c)) + "'")
                            sbSql.Append(" WHERE")
                            sbSql.Append(" BUSINESS_CD = '" + code + "'")
                            sbSql.Append(" AND SEQUENCE_NUM = '" + CStr(listSequenceNumDupSubCon(jsearch)) + "'")

                            sqlCn.ExecSql(sbSql.ToString())
                            flginsascucces = 1
                        Next
                    End If
                Else
                    ' The sequence number comes from GetMaxNumSubcon for this business, so each
                    ' business gets its own next SEQUENCE_NUM, and it is fetched again on every
                    ' iteration.
                    Dim maxNumSubcon As String = GetMaxNumSubcon(sqlCn, code)

                    sbSql = New System.Text.StringBuilder

                    ' Stores CSV columns 4 to 9 under the business code, escaping each one through
                    ' CheckTextEscape in the same way as the values used for the duplicate
                    ' comparison.
                    sbSql.Append("INSERT INTO TBL_SUBCONTRACTOR ")
                    sbSql.Append("(")
                    sbSql.Append(" BUSINESS_CD")              '案件コード (key)
                    sbSql.Append(",SEQUENCE_NUM")             '連番 (key)
                    sbSql.Append(",GYOUSYU")                  '業種
                    sbSql.Append(",SUBCONTRACTOR_NAME")       '協力業者名
                    sbSql.Append(",PERSON")                   '担当者
                    sbSql.Append(",PHONE")                    '電話番号
                    sbSql.Append(",ORDER_MONEY")              '発注額
                    sbSql.Append(",MEMO")                     'メモ
                    sbSql.Append(") VALUES (")
                    sbSql.Append(" '" + code + "'")                                                                                 '案件コード (key)
                    sbSql.Append(",'" + maxNumSubcon + "'")                                                                         '連番 (key)
                    sbSql.Append(",'" + utility.CheckTextEscape(csvRecords(recordIdx)(4).ToString().Trim(""""c)) + "'")         '業種
                    sbSql.Append(",'" + utility.CheckTextEscape(csvRecords(recordIdx)(5).ToString().Trim(""""c)) + "'")         '協力業者名
                    sbSql.Append(",'" + utility.CheckTextEscape(csvRecords(recordIdx)(6).ToString().Trim(""""c)) + "'")         '担当者
                    sbSql.Append(",'" + utility.CheckTextEscape(csvRecords(recordIdx)(7).ToString().Trim(""""c)) + "'")         '電話番号
                    sbSql.Append(",'" + utility.CheckTextEscape(csvRecords(recordIdx)(8).ToString().Trim(""""c)) + "'")         '発注額
                    sbSql.Append(",'" + utility.CheckTextEscape(csvRecords(recordIdx)(9).ToString().Trim(""""c)) + "'")         'メモ
                    sbSql.Append(")")

                    sqlCn.ExecSql(sbSql.ToString())
                    flginsascucces = 1
                End If
            Next

            ' procCount is passed ByRef and is never reset here, so it adds to whatever total the
            ' caller passes in. It counts CSV rows, not statements.
            If flginsascucces = 1 Then procCount = procCount + 1

        Next
    End Sub
#End Region

End Class
