Option Strict Off
Option Explicit On
Imports System.Text
Imports Microsoft.VisualBasic
Imports System.Data
Imports System
Imports System.Data.SqlClient
Imports System.Collections
Partial Public Class ObberexDBAccess

#Region "器具情報の処理"

    ''' <summary>
    ''' 器具情報を登録する
    ''' </summary>
    ''' <param name="sqlCn">BaseQueryオブジェクト</param>
    ''' <param name="csvRecords">CSVレコードコレクション</param>
    ''' <param name="filePath">ファイルパス</param>
    ''' <param name="procCount">処理件数</param>
    ''' <remarks>
    ''' <para>作成情報：2009/09/02</para>
    ''' <para>改訂情報：</para>
    ''' </remarks>
    Public Sub ApplianceInsert(ByRef sqlCn As BaseQuery, ByRef csvRecords As ArrayList, _
                               ByRef filePath As String, ByRef procCount As Integer)
        ' Imports appliance rows from parsed CSV records into TBL_APPLIANCE in three passes that
        ' share the delCsvKey skip list. The first pass drops rows with a wrong field count or
        ' failed checks. In schedule mode only, it also groups row numbers in csvKey, both for
        ' identical rows inside the CSV and for rows whose customer, house or appliance matches
        ' more than one database record. The second pass turns those groups into skipped rows and
        ' log lines. The third pass resolves customer, house and business codes, then updates
        ' matched appliance memos or inserts new appliances, adding one to procCount per row
        ' written.
        Const PROC_TYPE_SCHEDULE As String = "2"
        Dim sql As StringBuilder
        Dim objUtil As Util = New Util()
        Dim errUtil As ErrCheck = New ErrCheck()
        ' Log lines go to the folder that holds the imported file, so each day's log sits next to
        ' the CSV that produced it.
        Dim dirPath As String = System.IO.Path.GetDirectoryName(filePath)
        Dim objLog As New Log()
        Dim objRs As DataSet
        Dim customerCd As String
        Dim houseCd As String
        Dim businessCd As String
        Dim sequenceNum As String
        Dim insertFlag As Integer

        'タイムアウトエラーとなるため、SQL Serverとの接続時の設定値を変更する（2009/10/19）
        sql = New StringBuilder
        ' The session setting is sent on the same connection before any lookup, so every SELECT,
        ' UPDATE and INSERT below runs under it.
        sql.Append("SET ANSI_DEFAULTS OFF")
        sqlCn.ExecSql(sql.ToString())

        '*START 2009.10.09 ADD 重複キーのデータを登録対象から削除する。
        Dim delCsvKey As ArrayList = New ArrayList  '削除対象重複キーデータ
        ' Maps a composite key to the pipe-joined row numbers that produced it, for example "3|7".
        ' The prefixes "CSV", "DB_CUS", "DB_HOUSE" and "DB_APPLIANCE" keep the four kinds of
        ' duplicate apart in one table.
        Dim csvKey As Hashtable = New Hashtable     '重複キーのデータ一覧作成用

        For ii As Integer = 0 To csvRecords.Count - 1
            Dim customerName As String
            Dim phoneNum As String
            Dim houseKey As String
            Dim construction_name As String
            Dim part As String
            Dim maker As String
            Dim appliance As String
            Dim article_name As String
            Dim article_num As String
            Dim colorStr As String
            Dim memo As String

            Dim csvCustomerKey As String
            Dim csvCustomerKeys As String
            Dim csvHouseKey As String
            Dim csvApplianceKey As String
            Dim chkSql As String
            Dim customerCd2 As String
            Dim houseCd2 As String
            Dim objDb As DataSet

            '項目数チェックエラーの場合の処理
            If csvRecords(ii).Length <> DefForImportCsv.eColumns.TBL_APPLIANCE Then
                ' Row numbers in messages and in delCsvKey are ii + 1, so the first CSV record is
                ' reported as [1].
                objLog.writeLog(dirPath, "●器具情報：CSVファイルは正しくありません。登録をスキップしました。[" & (ii + 1).ToString & "](" & TimeString & ")")
                delCsvKey.Add(CStr(ii + 1))
                Continue For
            End If
            'CSVファイルのバリデーションチェック
            Dim enableData As Boolean = True
            ' The enableData flag is passed to all three checks and read only after the last one.
            ' A failure in any check therefore skips the row, but every check still runs and can
            ' log its own message.
            errUtil.CheckMstAppliance(csvRecords(ii), objLog, dirPath, ii, enableData)
            errUtil.CheckLengthAppliance(csvRecords(ii), objLog, dirPath, ii, enableData)
            errUtil.CheckFormatAppliance(csvRecords(ii), objLog, dirPath, ii, enableData)
            If enableData = False Then
                delCsvKey.Add(CStr(ii + 1))
                Continue For
            End If
            ' Duplicate detection runs only in schedule mode. In any other mode, only the
            ' field-count and validation checks above remove rows.
            If import_proc_type = PROC_TYPE_SCHEDULE Then
                ' CSVの値を退避
                customerName = csvRecords(ii)(0).ToString.Trim(""""c)
                phoneNum = csvRecords(ii)(1).ToString.Trim(""""c)
                houseKey = csvRecords(ii)(2).ToString.Trim(""""c)
                construction_name = csvRecords(ii)(3).ToString.Trim(""""c)
                part = objUtil.CheckTextEscape(csvRecords(ii)(4).ToString.Trim(""""c))
                maker = objUtil.CheckTextEscape(csvRecords(ii)(5).ToString.Trim(""""c))
                appliance = objUtil.CheckTextEscape(csvRecords(ii)(6).ToString.Trim(""""c))
                article_name = objUtil.CheckTextEscape(csvRecords(ii)(7).ToString.Trim(""""c))
                article_num = objUtil.CheckTextEscape(csvRecords(ii)(8).ToString.Trim(""""c))
                colorStr = objUtil.CheckTextEscape(csvRecords(ii)(9).ToString.Trim(""""c))
                memo = objUtil.CheckTextEscape(csvRecords(ii)(10).ToString.Trim(""""c))

                ' CSV中での重複チェック
                csvCustomerKey = "CSV"
                ' All eleven fields are joined, so two CSV rows share a key only when every field
                ' is identical after trimming and escaping.
                csvCustomerKey += "|" & customerName                            ' 顧客名
                csvCustomerKey += "|" & phoneNum                                ' 電話番号
                csvCustomerKey += "|" & houseKey                                ' 物件キー
                csvCustomerKey += "|" & construction_name                       ' 工事名
                csvCustomerKey += "|" & part                                    ' 部位
                csvCustomerKey += "|" & maker                                   ' メーカー
                csvCustomerKey += "|" & appliance                               ' 器具
                csvCustomerKey += "|" & article_name                            ' 品名
                csvCustomerKey += "|" & article_num                             ' 品番
                csvCustomerKey += "|" & colorStr                                ' 色
                csvCustomerKey += "|" & memo                                    ' 備考

                ' The first occurrence stores its row number; later ones append, so rows 3 and 7
                ' with equal content leave the value "3|7".
                If Not csvKey.ContainsKey(csvCustomerKey) Then
                    csvKey.Add(csvCustomerKey, CStr(ii + 1))
                Else
                    csvKey(csvCustomerKey) = csvKey(csvCustomerKey) & "|" & CStr(ii + 1)
                End If

                ' データベース上での重複チェック
                csvCustomerKeys = "DB_CUS|" & customerName & "|" & phoneNum      ' 顧客
                ' These keys are built for every row, but they enter csvKey only when a database
                ' lookup below finds more than one match.
                csvHouseKey = "DB_HOUSE|" & customerName & "|" & phoneNum & "|" & houseKey  ' 物件
                csvApplianceKey = "DB_APPLIANCE"
                csvApplianceKey += "|" & customerName                           ' 顧客名
                csvApplianceKey += "|" & phoneNum                               ' 電話番号
                csvApplianceKey += "|" & houseKey                               ' 物件キー
                csvApplianceKey += "|" & construction_name                      ' 工事名
                csvApplianceKey += "|" & part                                   ' 部位
                csvApplianceKey += "|" & maker                                  ' メーカー
                csvApplianceKey += "|" & appliance                              ' 器具
                csvApplianceKey += "|" & article_name                           ' 品名
                csvApplianceKey += "|" & article_num                            ' 品番
                csvApplianceKey += "|" & colorStr                               ' 色
                csvApplianceKey += "|" & memo                                   ' 備考

                ' Single quotes are doubled so the name and phone sit inside SQL string literals.
                ' The customer is looked up by both phone and name.
                chkSql = " SELECT CUSTOMER_CD FROM TBL_CUSTOMER WHERE PHONE='" & phoneNum.Replace("'", "''") & "'" & " AND NAME = '" & customerName.Replace("'", "''") & "'"
                objRs = New DataSet
                sqlCn.SelectSql(chkSql, objRs)
                ' More than one customer for this name and phone marks the row. Exactly one
                ' continues to the house check, and zero customers adds nothing here.
                If objRs.Tables(0).Rows.Count > 1 Then
                    ' 顧客が重複している場合
                    If Not csvKey.ContainsKey(csvCustomerKeys) Then
                        csvKey.Add(csvCustomerKeys, (ii + 1).ToString)
                    Else
                        csvKey(csvCustomerKeys) = csvKey(csvCustomerKeys) & "|" & (ii + 1).ToString
                    End If
                ElseIf objRs.Tables(0).Rows.Count = 1 Then

                    ' 顧客が１件の場合

                    ' 顧客コードを取得
                    customerCd2 = CStr(objRs.Tables(0).Rows(0).Item("CUSTOMER_CD"))

                    chkSql = " SELECT "
                    chkSql &= " HOUSE_CD "
                    chkSql &= " FROM "
                    chkSql &= " TBL_HOUSE "
                    chkSql &= " WHERE "
                    chkSql &= " CUSTOMER_CD ='" & customerCd2 & "'"
                    ' The house is found by comparing the CSV house key to the PHONE column of
                    ' TBL_HOUSE, limited to the customer just found.
                    chkSql &= " AND PHONE = '" & houseKey.Replace("'", "''") & "' "

                    objRs = New DataSet
                    sqlCn.SelectSql(chkSql, objRs)

                    ' As with customers, more than one house marks the row, exactly one continues
                    ' to the business lookup, and none adds nothing.
                    If objRs.Tables(0).Rows.Count > 1 Then
                        '物件情報が重複している。
                        If Not csvKey.ContainsKey(csvHouseKey) Then
                            csvKey.Add(csvHouseKey, (ii + 1).ToString)
                        Else
                            csvKey(csvHouseKey) = csvKey(csvHouseKey) & "|" & (ii + 1).ToString
                        End If
                    ElseIf objRs.Tables(0).Rows.Count = 1 Then
                        '物件が１件の場合

                        '物件コードと顧客コードをキーに営業コードを求める。
                        houseCd2 = CStr(objRs.Tables(0).Rows(0).Item("HOUSE_CD"))

                        chkSql = " SELECT "
                        chkSql &= " A.BUSINESS_CD "
                        chkSql &= " FROM "
                        chkSql &= " TBL_BUSINESS A "
                        chkSql &= " INNER JOIN TBL_ESTIMATE B "
                        chkSql &= " ON A.BUSINESS_CD = B.BUSINESS_CD "
                        ' The construction name filter is part of the join, so only businesses
                        ' with an estimate of that exact construction name are returned.
                        chkSql &= " AND B.CONSTRUCTION_NAME = '" & construction_name.Replace("'", "''") & "'"
                        chkSql &= " WHERE "
                        chkSql &= " A.CUSTOMER_CD = '" & customerCd2 & "' "
                        chkSql &= " AND A.HOUSE_CD = '" & houseCd2 & "'"

                        objRs = New DataSet
                        sqlCn.SelectSql(chkSql, objRs)

                        ' One business may hold several appliances, so each returned business code
                        ' is checked for appliances matching all seven appliance fields.
                        For Each objRow As DataRow In objRs.Tables(0).Rows
                            '営業に複数の器具が登録されている場合は、器具情報でメーカ、品番、品名、色、備考が一致するものを検索した後に処理する
                            chkSql = "  SELECT SEQUENCE_NUM FROM TBL_APPLIANCE "
                            chkSql &= " WHERE BUSINESS_CD = '" & objRow.Item("BUSINESS_CD") & "' "
                            chkSql &= " AND PART = '" & part & "' "
                            chkSql &= " AND MAKER = '" & maker & "' "                       ' メーカー
                            chkSql &= " AND APPLIANCE = '" & appliance & "' "               ' 器具
                            chkSql &= " AND ARTICLE_NUM = '" & article_num & "' "           ' 品番
                            chkSql &= " AND COLOR = '" & colorStr & "' "                    ' 色
                            chkSql &= " AND MEMO = '" & memo & "' "                         ' 備考
                            chkSql &= " AND ARTICLE_NAME = '" & article_name & "' "         ' 品名
                            objDb = New DataSet
                            sqlCn.SelectSql(chkSql, objDb)
                            ' Only more than one matching appliance counts as a duplicate. Exit
                            ' For stops after the first business that shows one, so the row number
                            ' is recorded once for this key.
                            If objDb.Tables(0).Rows.Count > 1 Then
                                ' 器具情報が重複している場合
                                If Not csvKey.ContainsKey(csvApplianceKey) Then
                                    csvKey.Add(csvApplianceKey, (ii + 1).ToString)
                                Else
                                    csvKey(csvApplianceKey) = csvKey(csvApplianceKey) & "|" & (ii + 1).ToString
                                End If
                                Exit For
                            End If
                        Next
                    End If
                End If
            End If
        Next

        ' 「スケジュール」処理の場合
        If import_proc_type = PROC_TYPE_SCHEDULE Then
            ' Enumerating a Hashtable yields DictionaryEntry items in no fixed order, so log lines
            ' from this loop may not follow row order.
            For Each key As Object In csvKey
                Dim dataRec As System.Collections.DictionaryEntry
                Dim strKey As String
                Dim strData As String
                dataRec = key
                strKey = dataRec.Key
                strData = dataRec.Value
                ' CSV中での重複チェック
                If strKey.StartsWith("CSV|") Then
                    ' A CSV key is a duplicate only when it collected two or more row numbers. For
                    ' example, "4" alone is left alone, while "4|9" skips and logs both rows 4 and
                    ' 9.
                    Dim arrData() As String = strData.Split("|"c)
                    If arrData.Length > 1 Then
                        For Each tmpData As String In arrData
                            ' 削除対象重複キーデータに追加
                            delCsvKey.Add(tmpData)
                            objLog.writeLog(dirPath, "●器具情報：CSVファイルに同じ重複キーのデータが２件以上入力されています。登録をスキップしました。[" & tmpData & "](" & TimeString & ")")
                        Next
                    End If
                    ' データベース上での重複チェック（顧客）
                ElseIf strKey.StartsWith("DB_CUS|") Then
                    ' A DB key was added only after the database returned more than one match, so
                    ' even a single row number under it is skipped.
                    Dim arrData() As String = strData.Split("|"c)
                    For Each tmpData As String In arrData
                        ' 削除対象重複キーデータに追加
                        delCsvKey.Add(tmpData)
                        objLog.writeLog(dirPath, "●器具情報：顧客情報がデータベースに同じ重複キーのデータが２件以上登録されています。登録をスキップしました。[" & tmpData & "](" & TimeString & ")")
                    Next
                    ' データベース上での重複チェック（物件）
                ElseIf strKey.StartsWith("DB_HOUSE|") Then
                    Dim arrData() As String = strData.Split("|"c)
                    For Each tmpData As String In arrData
                        ' 削除対象重複キーデータに追加
                        delCsvKey.Add(tmpData)
                        objLog.writeLog(dirPath, "●器具情報：物件情報がデータベースに同じ重複キーのデータが２件以上登録されています。登録をスキップしました。[" & tmpData & "](" & TimeString & ")")
                    Next
                    ' データベース上での重複チェック（器具）
                ElseIf strKey.StartsWith("DB_APPLIANCE|") Then
                    Dim arrData() As String = strData.Split("|"c)
                    For Each tmpData As String In arrData
                        ' 削除対象重複キーデータに追加
                        delCsvKey.Add(tmpData)
                        objLog.writeLog(dirPath, "●器具情報：器具情報がデータベースに同じ重複キーのデータが２件以上登録されています。登録をスキップしました。[" & tmpData & "](" & TimeString & ")")
                    Next
                End If
            Next
        End If
        '*END 2009.10.09 ADD 重複キーのデータを登録対象から削除する。

        For ii As Integer = 0 To csvRecords.Count - 1
            Dim customerName As String
            Dim phoneNum As String
            Dim houseKey As String
            Dim construction_name As String

            ' 削除対象のデータは飛ばし
            If delCsvKey.Contains(CStr(ii + 1)) Then
                Continue For
            End If

            ' In this pass all four key fields go through CheckTextEscape before the code lookups.
            phoneNum = objUtil.CheckTextEscape(csvRecords(ii)(1).ToString.Trim(""""c))
            customerName = objUtil.CheckTextEscape(csvRecords(ii)(0).ToString.Trim(""""c))
            houseKey = objUtil.CheckTextEscape(csvRecords(ii)(2).ToString.Trim(""""c))
            construction_name = objUtil.CheckTextEscape(csvRecords(ii)(3).ToString.Trim(""""c))

            ' The customer code feeds the house lookup, and both codes feed the business lookup,
            ' so these three calls must stay in this order.
            customerCd = GetCustomerCd(sqlCn, phoneNum, customerName)
            houseCd = GetHouseCd(sqlCn, houseKey, customerCd)

            Dim arrBusCd As ArrayList = New ArrayList
            ' A result of "0" or "-1" ends the row, as the branches below show. Otherwise the loop
            ' below walks arrBusCd, one pass per business code it holds.
            businessCd = GetCodeBusiness(sqlCn, customerCd, houseCd, construction_name, arrBusCd)
            If businessCd = "0" Then
                ' The row is skipped with a log line and is not counted in procCount.
                objLog.writeLog(dirPath, "●器具情報：営業情報が登録されていません。器具情報は、営業情報を登録した後に登録してください。登録をスキップしました。[" & (ii + 1).ToString & "](" & TimeString & ")")
                Continue For
            ElseIf businessCd = "-1" Then
                objLog.writeLog(dirPath, "●器具情報：工事名が登録されていません。器具情報は、営業情報登録の工事名と同一の工事名を記述してください。登録をスキップしました。[" & (ii + 1).ToString & "](" & TimeString & ")")
                Continue For
            End If

            ' Reset for each row, so procCount counts CSV rows written, not statements. A row
            ' written under two business codes still adds 1.
            insertFlag = 0

            ' The loop reuses businessCd as its variable, so the code returned by GetCodeBusiness
            ' is replaced by each element of arrBusCd in turn.
            For Each businessCd In arrBusCd
                Dim arrSeqNum As ArrayList = New ArrayList

                '営業レコードキーが重複しているデータの判定
                If Not OverlapAppliance(sqlCn, businessCd, objUtil.CheckTextEscape(csvRecords(ii)(4).ToString.Trim(""""c)), _
                                                           objUtil.CheckTextEscape(csvRecords(ii)(5).ToString.Trim(""""c)), _
                                                           objUtil.CheckTextEscape(csvRecords(ii)(6).ToString.Trim(""""c)), _
                                                           objUtil.CheckTextEscape(csvRecords(ii)(7).ToString.Trim(""""c)), _
                                                           objUtil.CheckTextEscape(csvRecords(ii)(8).ToString.Trim(""""c)), _
                                                           objUtil.CheckTextEscape(csvRecords(ii)(9).ToString.Trim(""""c)), _
                                                           objUtil.CheckTextEscape(csvRecords(ii)(10).ToString.Trim(""""c)), _
                                                           objLog, dirPath, ii, arrSeqNum) Then

                    ' スケジュール処理の場合は、UPDATEする
                    If import_proc_type = PROC_TYPE_SCHEDULE Then
                        ' Reached when OverlapAppliance returns False. Each sequence number it
                        ' leaves in arrSeqNum gets its MEMO replaced. Outside schedule mode this
                        ' branch writes nothing for this business code.
                        For Each seqNum As String In arrSeqNum
                            sql = New StringBuilder

                            sql.Append(" UPDATE TBL_APPLIANCE ")
                            sql.Append(" SET ")
                            ' Only MEMO is changed. The other appliance columns of the matched
                            ' rows keep their stored values.
                            sql.Append(" MEMO = " & "'" & objUtil.CheckTextEscape(csvRecords(ii)(10).ToString.Trim(""""c)) & "'")
                            sql.Append(" WHERE")
                            sql.Append(" BUSINESS_CD = " & "'" & businessCd & "'")
                            sql.Append(" AND SEQUENCE_NUM = " & "'" & seqNum & "'")

                            sqlCn.ExecSql(sql.ToString())
                            insertFlag = 1
                        Next
                    End If
                Else
                    ' 該当する製品が製品マスタに無い場合は、エラーとしない
                    If Not checkProductMasterExists(sqlCn, csvRecords(ii)(5).ToString.Trim(""""c), _
                                                           csvRecords(ii)(7).ToString.Trim(""""c), _
                                                           csvRecords(ii)(8).ToString.Trim(""""c), _
                                                           csvRecords(ii)(4).ToString.Trim(""""c), _
                                                           csvRecords(ii)(6).ToString.Trim(""""c)) Then
                    End If

                    ' 部位マスタチェック（存在しないマスタがある場合、新規追加する）
                    checkNameMasterExists(sqlCn, "BUI", "部位", csvRecords(ii)(4).ToString.Trim(""""c))
                    ' メーカマスタチェック（存在しないマスタがある場合、新規追加する）
                    checkNameMasterExists(sqlCn, "MKA", "メーカー", csvRecords(ii)(5).ToString.Trim(""""c))
                    ' 器具マスタチェック（存在しないマスタがある場合、新規追加する）
                    checkNameMasterExists(sqlCn, "KIG", "器具", csvRecords(ii)(6).ToString.Trim(""""c))

                    ' 連番を取得
                    sequenceNum = GetMaxNumAppliance(sqlCn, businessCd)

                    ' 器具情報INSERT文の作成
                    sql = New StringBuilder
                    ' The column order differs from the CSV order. CSV fields 4 to 10 are part,
                    ' maker, appliance, article name, article number, color and memo, and the
                    ' values below follow the column list, not the field order.
                    sql.Append("INSERT INTO TBL_APPLIANCE ")
                    sql.Append("(")
                    sql.Append(" BUSINESS_CD")
                    sql.Append(",SEQUENCE_NUM")
                    sql.Append(",PART")
                    sql.Append(",APPLIANCE")
                    sql.Append(",MAKER")
                    sql.Append(",ARTICLE_NUM")
                    sql.Append(",COLOR")
                    sql.Append(",MEMO")
                    sql.Append(",ARTICLE_NAME")
                    sql.Append(") VALUES (")
                    sql.Append(" '" & businessCd & "'")                     ' 営業コード
                    ' The sequence number comes from GetMaxNumAppliance for this business code,
                    ' and the insert is issued right after it is obtained.
                    sql.Append(",'" & sequenceNum & "'")                    ' 連番
                    sql.Append(",'" & objUtil.CheckTextEscape(csvRecords(ii)(4).ToString.Trim(""""c)) & "'")     ' 部位
                    sql.Append(",'" & objUtil.CheckTextEscape(csvRecords(ii)(6).ToString.Trim(""""c)) & "'")     ' 器具
                    sql.Append(",'" & objUtil.CheckTextEscape(csvRecords(ii)(5).ToString.Trim(""""c)) & "'")     ' メーカー
                    sql.Append(",'" & objUtil.CheckTextEscape(csvRecords(ii)(8).ToString.Trim(""""c)) & "'")     ' 品番
                    sql.Append(",'" & objUtil.CheckTextEscape(csvRecords(ii)(9).ToString.Trim(""""c)) & "'")     ' 色
                    sql.Append(",'" & objUtil.CheckTextEscape(csvRecords(ii)(10).ToString.Trim(""""c)) & "'")    ' 備考
                    sql.Append(",'" & objUtil.CheckTextEscape(csvRecords(ii)(7).ToString.Trim(""""c)) & "'")     ' 品名
                    sql.Append(")")

                    ' A new appliance is inserted once for each business code where
                    ' OverlapAppliance returned True.
                    sqlCn.ExecSql(sql.ToString())
                    insertFlag = 1
                End If
            Next
            If insertFlag = 1 Then
                ' procCount is passed ByRef and only incremented, so the caller's running total
                ' keeps growing across calls.
                procCount += 1
            End If

        Next

    End Sub


#End Region

End Class
