Imports CalbeVel.DefForImportCsv

Partial Public Class ObberexDBAccess

#Region "担当者目標マスタ 2016/09　CSV新任様式 22項目対応（値無エラーチェック有）"
    ''' <summary>
    ''' 担当者目標マスタ ImportCsv
    ''' </summary>
    ''' <param name="worker">バックグラウンドワーカー</param>
    ''' <param name="sqlCn">ObberexDB用SQL</param>
    ''' <param name="csvRecords">CSVの全行配列</param>
    ''' <param name="filePath">ファイルパス</param>
    ''' <param name="procCount">処理件数</param>
    ''' <remarks></remarks>
    Public Sub PersonsTargetMasterInsert(ByRef worker As System.ComponentModel.BackgroundWorker, _
                                         ByRef sqlCn As BaseQuery, _
                                         ByRef csvRecords As ArrayList, _
                                         ByRef filePath As String, _
                                         ByRef procCount As Integer)

        ' Used only in the pre-pass: CheckTextEscape is applied to each key column before the
        ' surrounding double quotes are trimmed, so the duplicate key is built from the escaped
        ' text.
        Dim util As New Util
        ' InputCheckForMstPersonTarget is called for each row in the pre-pass (when
        ' import_proc_type is "2") and again in the main loop, so a row is checked twice.
        ' getInsertMstPersonTargetSql then builds that row's SQL.
        Dim errCheck As New ErrCheck
        '■★ログ用　Add Str 2013/12/17
        Dim folderPath As String = IO.Path.GetDirectoryName(filePath)
        ' Every skip message goes through this logger into the folder that holds the CSV file, so
        ' the log sits next to the imported file.
        Dim fs As New Log
        '■★

        Dim openCount As Integer            'オープン件数
        ' statusStr and companyName are declared once and passed to checkPersonAndGroupExist for
        ' every row, so whatever that call leaves in them carries over to the next row.
        Dim statusStr As String = ""
        Dim companyName As String = ""

        ' The session setting is sent once, before any row's SQL, so it comes before every later
        ' statement this method sends through sqlCn.
        Dim sb As New System.Text.StringBuilder
        sb.Append("SET ANSI_DEFAULTS OFF")
        sqlCn.ExecSql(sb.ToString())

        ' CSVの件数取得
        openCount = csvRecords.Count

        '■重複データチェック用
        Dim csvKeyTransfer As String

        '■2015/09　サーバサイド重複キーUpdate対応
        Dim dicRecordTransfer As Hashtable = New Hashtable()
        ' Holds 1-based row numbers as strings. The main loop tests Contains(CStr(i + 1)), so
        ' entries must use the same form: index 0 is stored as "1". A row may be added more than
        ' once; Contains still matches.
        Dim procSkipArrayObjList As ArrayList = New ArrayList()

        '■メイン処理
        Dim msgStr As String
        ' Key columns are taken in the order 0, 2, 1, so the key is column0|column2|column1. For
        ' example, "A","X","B" gives the key CSV|A|B|X.
        Dim csvStringArray() As String
        Dim csvKeyItem1, csvKeyItem2, csvKeyItem3 As String
        ' The pre-pass runs only when import_proc_type is "2". For any other value nothing is
        ' queued for skipping, and every row relies on the main loop's input check alone.
        If import_proc_type = "2" Then
            '■2015/09　サーバサイド重複キーUpdate対応
            ' 同一データチェック（CSVファイル内重複チェック）
            For i = 0 To openCount - 1
                '■入力チェック処理（CSV読込時チェック項目）
                If errCheck.InputCheckForMstPersonTarget(sqlCn, csvRecords(i), fs, folderPath, i) = False Then
                    ' A row that fails the check is queued for skipping and never enters the
                    ' dictionary, so it cannot make another row count as a duplicate.
                    procSkipArrayObjList.Add(CStr(i + 1))
                Else
                    '■2015/09　サーバサイド重複キーUpdate対応
                    ' 担当者目標マスタ
                    csvStringArray = CType(csvRecords(i), String())
                    ' キー項目1
                    csvKeyItem1 = util.CheckTextEscape(csvStringArray(0)).Trim(""""c)
                    ' キー項目2
                    csvKeyItem2 = util.CheckTextEscape(csvStringArray(2)).Trim(""""c)
                    ' キー項目3
                    csvKeyItem3 = util.CheckTextEscape(csvStringArray(1)).Trim(""""c)

                    '■重複データチェック用
                    csvKeyTransfer = "CSV" & "|" & csvKeyItem1 & "|" & csvKeyItem2 & "|" & csvKeyItem3

                    '■2015/09　サーバサイド重複キーUpdate対応
                    If Not dicRecordTransfer.ContainsKey(csvKeyTransfer) Then
                        ' The first row with a key stores its own 1-based row number as the value.
                        dicRecordTransfer.Add(csvKeyTransfer, CStr(i + 1))
                    Else
                        ' Later rows with the same key are appended with "|". For example, rows 3
                        ' and 7 sharing a key give "3|7".
                        dicRecordTransfer.Item(csvKeyTransfer) = dicRecordTransfer.Item(csvKeyTransfer) & "|" & CStr(i + 1)
                    End If
                End If
            Next
        End If

        '■2015/09　サーバサイド重複キーUpdate対応（CSV重複チェックSkip行情報登録）
        If import_proc_type = "2" Then
            ' CSVファイル重複スキップ行情報
            For Each item As DictionaryEntry In dicRecordTransfer
                ' Hashtable enumeration order is not row order, so skip messages may be logged out
                ' of row-number order.
                Dim keyStr As String = CStr(item.Key)
                Dim vlaueStr As String = CStr(item.Value)
                ' Every key this method adds starts with "CSV|", so this test passes for each
                ' entry.
                If keyStr.StartsWith("CSV|") Then
                    ' A single row number such as "3" splits to one element and is kept. "3|7"
                    ' splits to two, and both rows are skipped, including the first occurrence.
                    Dim splitcmpAray As String() = vlaueStr.Split("|"c)
                    If splitcmpAray.Length > 1 Then
                        For Each val As String In splitcmpAray
                            procSkipArrayObjList.Add(val)
                            msgStr = "●担当者目標マスタ情報：CSVファイルに同じ重複キーのデータが２件以上入力されています。登録をスキップしました。[" & val & "](" & TimeString & ")"
                            '■ログ書込
                            fs.writeLog(folderPath, msgStr)
                        Next
                    End If
                End If
            Next
        End If

        ' 行数分ループ
        For i = 0 To openCount - 1
            '■プログレスバー動作　'2011/07/23
            worker.ReportProgress(Fix((100 * (i + 1) / openCount)))

            ' 同一データチェック（CSVファイル内重複チェック）
            ' 2015/09 errCheckじゃそんなの出来ねーよ repair
            If procSkipArrayObjList.Contains(CStr(i + 1)) Then
                ' Skips rows that failed the pre-pass check and every copy of a duplicated key, so
                ' none of them reach the person/group check or the SQL build.
                Continue For
            End If

            ' Reset for each row so an earlier row's SQL can never be executed again for this row.
            Dim updStr As String = ""

            '■入力チェック処理（CSV読込時チェック項目）
            ' 2015/09 errCheckじゃそんなの出来ねーよ repair
            If errCheck.InputCheckForMstPersonTarget(sqlCn, csvRecords(i), fs, folderPath, i) = True Then

                'Add Str 2014/09/19
                '担当者チェック　存在しない場合、追加　start
                checkPersonAndGroupExist(sqlCn, _
                                         csvRecords(i)(eMstPersonsTargetCol.PERSON_NAME).ToString().Trim(""""c), _
                                         csvRecords(i)(eMstPersonsTargetCol.GROUP_NAME).ToString().Trim(""""c), _
                                         statusStr, _
                                         companyName)
                'Add End


                '■データのコミット
                ' 2015/09 errCheckじゃそんなの出来ねーよ repair
                updStr = errCheck.getInsertMstPersonTargetSql(sqlCn, csvRecords(i), fs, folderPath, i, import_proc_type)
            Else
                '■2015/08/24 ---
                '入力チェックNGだった場合は、更新処理を行わない。
                Continue For
                '■-------------------------------
            End If

            '■2015/09 Skip Change
            If updStr <> "" Then
                ' Runs only when getInsertMstPersonTargetSql returned text; an empty string means
                ' nothing is written and the row is not counted. procCount is ByRef and never
                ' reset here, so it adds to the caller's running total.
                sqlCn.ExecSql(updStr)

                ' 処理件数のインクレ
                procCount = procCount + 1
            End If
        Next


    End Sub
#End Region


#Region "ランクマスタ"
    ''' <summary>
    ''' ランクマスタ ImportCsv
    ''' </summary>
    ''' <param name="worker">バックグラウンドワーカー</param>
    ''' <param name="sqlCn">ObberexDB用SQL</param>
    ''' <param name="csvRecords">CSVの全行配列</param>
    ''' <param name="filePath">ファイルパス</param>
    ''' <param name="procCount">処理件数</param>
    ''' <remarks></remarks>
    Public Sub RankMasterInsert(ByRef worker As System.ComponentModel.BackgroundWorker, _
                                ByRef sqlCn As BaseQuery, _
                                ByRef csvRecords As ArrayList, _
                                ByRef filePath As String, _
                                ByRef procCount As Integer)

        ' Used only to escape the rank and rank-name columns when the duplicate keys are built in
        ' the pre-pass.
        Dim util As New Util
        ' InputCheckForMstRank has two roles, chosen by its last argument. With True (pre-pass)
        ' its result is compared to "1" to flag a failed row. With False (main loop) its result is
        ' used as the SQL to execute.
        Dim errCheck As New ErrCheck

        '■★ログ用　Add Str 2013/12/17
        Dim folderPath As String = IO.Path.GetDirectoryName(filePath)
        ' Logs CSV-duplicate and database-duplicate skips into the CSV file's folder.
        Dim fs As New Log
        '■★

        Dim openCount As Integer        'オープン件数
        ' A new DataSet is assigned before each lookup, so the row counts from one row's query
        ' never leak into the next row's test.
        Dim dt As DataSet

        Dim sb As New System.Text.StringBuilder
        sb.Append("SET ANSI_DEFAULTS OFF")
        ' Sent once before any row is processed, so it comes before all the SELECT and insert
        ' statements this method issues.
        sqlCn.ExecSql(sb.ToString())

        ' CSVの件数取得
        openCount = csvRecords.Count

        '■重複データチェック用
        Dim csvKey, csvKeyDB_CUS, csvKeyDB_MST As String    'キー

        '■2015/09　サーバサイド重複キーUpdate対応
        Dim DicRecord As Hashtable = New Hashtable()
        ' The skip list here collects rows that failed the check, rows duplicated inside the CSV,
        ' and rows whose rank name already appears more than once in the database.
        Dim procSkipArrayObjList As ArrayList = New ArrayList()
        '■2015/09　サーバサイド重複キーUpdate対応
        Dim csvErrorNo As String

        '■メイン処理
        Dim csvStringArray() As String
        ' The key uses only columns 0 (rank) and 2 (rank name); column 1 is not part of it.
        Dim csvRank, csvRankName As String
        Dim sqlSelectstring As String
        Dim msgStr As String
        ' Both the CSV duplicate check and the database lookups run only when import_proc_type is
        ' "2".
        If import_proc_type = "2" Then
            '■2015/09　サーバサイド重複キーUpdate対応
            ' 同一データチェック（CSVファイル内重複チェック）
            For i = 0 To openCount - 1
                '■入力チェック処理（CSV読込時チェック項目）
                csvErrorNo = errCheck.InputCheckForMstRank(sqlCn, _
                                                           csvRecords(i), _
                                                           fs, _
                                                           folderPath, _
                                                           i, _
                                                           import_proc_type, _
                                                           True)
                ' "1" marks a failed row in check mode. Such a row is queued for skipping and
                ' never contributes a key or triggers a database lookup.
                If csvErrorNo = "1" Then
                    ' Stored as the 1-based row number string so the main loop's Contains(CStr(i +
                    ' 1)) test matches it.
                    procSkipArrayObjList.Add(CStr(i + 1))
                Else
                    '■2015/09　サーバサイド重複キーUpdate対応

                    ' ランクマスタ
                    csvStringArray = CType(csvRecords(i), String())
                    ' ランク
                    csvRank = util.CheckTextEscape(csvStringArray(0)).Trim(""""c)
                    ' ランク名
                    csvRankName = util.CheckTextEscape(csvStringArray(2)).Trim(""""c)

                    '■重複データチェック用
                    'キー生成
                    csvKey = "CSV" & "|" & csvRank & "|" & csvRankName
                    ' The DB_CUS and DB_MST keys are built for every row, but they enter the
                    ' dictionary only for rank "3" or "4" when the lookup returns more than one
                    ' row.
                    csvKeyDB_CUS = "DB_CUS" & "|" & csvRank & "|" & csvRankName
                    csvKeyDB_MST = "DB_MST" & "|" & csvRank & "|" & csvRankName

                    '■2015/09　サーバサイド重複キーUpdate対応
                    If Not DicRecord.ContainsKey(csvKey) Then
                        ' Same bookkeeping as the other imports: the first row stores its number,
                        ' and later rows with the same key append "|n", for example "2|5".
                        DicRecord.Add(csvKey, CStr(i + 1))
                    Else
                        ' Accumulates every row number sharing the rank and rank name, so the
                        ' later split can skip all of them.
                        DicRecord.Item(csvKey) = DicRecord.Item(csvKey) & "|" & CStr(i + 1)
                    End If


                    '■2015/09　サーバサイド重複キーUpdate対応
                    '顧客ランクチェック
                    If csvRank = "3" Then
                        '■2015/09　カラム順序変更対応
                        sqlSelectstring = " SELECT RANK_CD FROM TBL_MST_CUSTOMER_RANK WHERE RANK_NAME = '" & csvRankName & "'"

                        ' For rank "3" the name is looked up in TBL_MST_CUSTOMER_RANK. The test is
                        ' Rows.Count > 1, so a row is flagged only when the name already exists at
                        ' least twice; zero or one existing row does not flag it.
                        dt = New DataSet
                        'SQL実行
                        sqlCn.SelectSql(sqlSelectstring, dt)

                        '行が存在する場合
                        If dt.Tables(0).Rows.Count > 1 Then
                            '同一ランク名、顧客ランクコードのものは登録を行わない
                            If Not DicRecord.ContainsKey(csvKeyDB_CUS) Then
                                ' Unlike CSV keys, a DB_CUS entry with a single row number is
                                ' enough for that row to be skipped later.
                                DicRecord.Add(csvKeyDB_CUS, CStr(i + 1))
                            Else
                                ' Several CSV rows with the same rank and name all land under one
                                ' DB_CUS key, for example "4|9", and all of them are skipped.
                                DicRecord.Item(csvKeyDB_CUS) = DicRecord.Item(csvKeyDB_CUS) & "|" & CStr(i + 1)
                            End If
                        End If

                    ElseIf csvRank = "4" Then
                        '■2015/09　カラム順序変更対応
                        sqlSelectstring = " SELECT RANK_CD FROM TBL_MST_RANK WHERE RANK_NAME = '" & csvRankName & "'"

                        ' For rank "4" the same check runs against TBL_MST_RANK. No other rank
                        ' value triggers a database lookup.
                        dt = New DataSet
                        'SQL実行
                        sqlCn.SelectSql(sqlSelectstring, dt)

                        '行が存在する場合
                        If dt.Tables(0).Rows.Count > 1 Then
                            '同一ランク名、ランクコードのものは登録を行わない
                            If Not DicRecord.ContainsKey(csvKeyDB_MST) Then
                                ' A single flagged row is enough to cause a skip.
                                DicRecord.Add(csvKeyDB_MST, CStr(i + 1))
                            Else
                                ' Several rows with the same rank and name are joined with "|"
                                ' under one DB_MST key.
                                DicRecord.Item(csvKeyDB_MST) = DicRecord.Item(csvKeyDB_MST) & "|" & CStr(i + 1)
                            End If
                        End If
                    End If
                End If

            Next

        End If


        '■2015/09　サーバサイド重複キーUpdate対応（CSV・DB重複チェックSkip行情報登録）
        If import_proc_type = "2" Then
            ' The entry's prefix decides the handling: "CSV|" needs two or more row numbers, while
            ' "DB_CUS|" and "DB_MST|" skip every listed row.
            For Each item As DictionaryEntry In DicRecord
                Dim keyStr As String = CStr(item.Key)
                Dim vlaueStr As String = CStr(item.Value)
                If keyStr.StartsWith("CSV|") Then
                    ' CSVファイル重複スキップ行情報
                    Dim splitcmpAray As String() = vlaueStr.Split("|"c)
                    ' A CSV key seen only once has a single element and is left alone; two or more
                    ' occurrences skip all of those rows.
                    If splitcmpAray.Length > 1 Then
                        For Each val As String In splitcmpAray
                            procSkipArrayObjList.Add(val)
                            msgStr = "●ランクマスタ情報：CSVファイルに同じ重複キーのデータが２件以上入力されています。登録をスキップしました。[" & val & "](" & TimeString & ")"
                            '■ログ書込
                            fs.writeLog(folderPath, msgStr)
                        Next
                    End If
                ElseIf keyStr.StartsWith("DB_CUS|") Then
                    ' Every row under a DB_CUS key is skipped, even a lone one, because the
                    ' duplication lies in TBL_MST_CUSTOMER_RANK rather than in the file.
                    Dim seikianAArray As String() = vlaueStr.Split("|"c)
                    For Each seikian As String In seikianAArray
                        procSkipArrayObjList.Add(seikian)
                        '■ログ
                        msgStr = "●ランクマスタ情報：顧客ランク情報がデータベースに同じ重複キーのデータが２件以上登録されています。登録をスキップしました。[" & seikian & "](" & TimeString & ")"
                        '■ログ書込
                        fs.writeLog(folderPath, msgStr)
                    Next
                ElseIf keyStr.StartsWith("DB_MST|") Then
                    ' The same applies to TBL_MST_RANK duplicates: every listed row is queued and
                    ' logged.
                    Dim seikianBArray As String() = vlaueStr.Split("|"c)
                    For Each seikian As String In seikianBArray
                        procSkipArrayObjList.Add(seikian)
                        '■ログ
                        msgStr = "●ランクマスタ情報：営業ランク情報がデータベースに同じ重複キーのデータが２件以上登録されています。登録をスキップしました。[" & seikian & "](" & TimeString & ")"
                        '■ログ書込
                        fs.writeLog(folderPath, msgStr)
                    Next
                End If
            Next

        End If

        ' Holds the return of InputCheckForMstRank in non-check mode; an empty string means no
        ' statement for that row.
        Dim updStr As String

        ' 行数分ループ
        For i = 0 To openCount - 1
            '■プログレスバー動作　'2011/07/23
            worker.ReportProgress(Fix((100 * (i + 1) / openCount)))

            ' 同一データチェック（CSVファイル内重複チェック）
            ' 2015/09 errCheckじゃそんなの出来ねーよ repair
            If procSkipArrayObjList.Contains(CStr(i + 1)) Then
                ' Rows queued for any reason are skipped before InputCheckForMstRank is called a
                ' second time.
                Continue For
            End If

            '■入力チェック処理（CSV読込時チェック項目）
            ' 2015/09 errCheckじゃそんなの出来ねーよ repair
            updStr = errCheck.InputCheckForMstRank(sqlCn, _
                                                   csvRecords(i), _
                                                   fs, _
                                                   folderPath, _
                                                   i, _
                                                   import_proc_type, _
                                                   False)

            '■データのコミット
            If updStr <> "" Then
                ' Executes the statement returned by the check and counts the row once. procCount
                ' keeps accumulating from the caller's starting value.
                sqlCn.ExecSql(updStr)

                ' 処理件数のインクレ
                procCount = procCount + 1
            End If
        Next

    End Sub
#End Region

#Region "商品情報マスタ"
    ''' <summary>
    ''' 商品情報マスタ ImportCsv
    ''' </summary>
    ''' <param name="worker">バックグラウンドワーカー</param>
    ''' <param name="sqlCn">ObberexDB用SQL</param>
    ''' <param name="csvRecords">CSVの全行配列</param>
    ''' <param name="filePath">ファイルパス</param>
    ''' <param name="procCount">処理件数</param>
    ''' <remarks></remarks>
    Public Sub ProductMasterInsert(ByRef worker As System.ComponentModel.BackgroundWorker, _
                                   ByRef sqlCn As BaseQuery, _
                                   ByRef csvRecords As ArrayList, _
                                   ByRef filePath As String, _
                                   ByRef procCount As Integer)

        ' Used to escape the three key columns in the pre-pass.
        Dim util As New Util
        Dim errCheck As New ErrCheck

        '■★ログ用　Add Str 2013/12/17
        Dim folderPath As String = IO.Path.GetDirectoryName(filePath)
        ' Logs CSV duplicate skips into the CSV file's folder.
        Dim fs As New Log
        '■★

        Dim openCount As Integer        'オープン件数

        Dim sb As New System.Text.StringBuilder
        sb.Append("SET ANSI_DEFAULTS OFF")
        ' Sent once before any row, so it comes before every statement the main loop executes.
        sqlCn.ExecSql(sb.ToString())

        ' CSVの件数取得
        openCount = csvRecords.Count

        '■重複データチェック用
        Dim csvKey As String    'キー

        '■2015/09　サーバサイド重複キーUpdate対応
        Dim dicRecord As Hashtable = New Hashtable()
        ' Holds 1-based row-number strings for rows that failed the check or whose key occurs more
        ' than once in the CSV.
        Dim procSkipArrayObjList As ArrayList = New ArrayList()

        '■メイン処理
        Dim atrArray As ArrayList
        ' The key uses columns 0, 2 and 3 (commodity, maker, product code); column 1 is not part
        ' of it.
        Dim csvStringArray() As String
        Dim csvCommodityCode, csvMakerCode, csvProductCode As String

        '■2015/09　サーバサイド重複キーUpdate対応
        Dim msgStr As String
        ' The duplicate pre-pass runs only when import_proc_type is "2".
        If import_proc_type = "2" Then
            ' 同一データチェック（CSVファイル内重複チェック）
            For i = 0 To openCount - 1

                '■入力チェック処理（CSV読込時チェック項目）
                atrArray = errCheck.InputCheckForMstProduct(sqlCn, _
                                                            csvRecords(i), _
                                                            fs, _
                                                            folderPath, _
                                                            i, _
                                                            import_proc_type, _
                                                            True)

                ' In check mode the first element of the returned list marks the result; "1" means
                ' the row failed and is skipped without contributing a key.
                If atrArray(0) = "1" Then
                    procSkipArrayObjList.Add(CStr(i + 1))
                Else
                    ' 商品情報マスタ
                    csvStringArray = CType(csvRecords(i), String())
                    ' 商品分類コード
                    csvCommodityCode = util.CheckTextEscape(csvStringArray(0)).Trim(""""c)
                    ' メーカーコード
                    csvMakerCode = util.CheckTextEscape(csvStringArray(2)).Trim(""""c)
                    ' 商品コード
                    csvProductCode = util.CheckTextEscape(csvStringArray(3)).Trim(""""c)

                    '■重複データチェック用
                    'キー生成
                    csvKey = "CSV" & "|" & csvCommodityCode & "|" & csvMakerCode & "|" & csvProductCode

                    ' Rows with the same three codes accumulate under one key, for example
                    ' "2|6|8", and all of them are skipped later.
                    If Not dicRecord.ContainsKey(csvKey) Then
                        dicRecord.Add(csvKey, CStr(i + 1))
                    Else
                        dicRecord.Item(csvKey) = dicRecord.Item(csvKey) & "|" & CStr(i + 1)
                    End If
                End If

            Next
        End If

        ' The skip list is built only from keys with two or more rows, so a unique product row
        ' proceeds.
        If import_proc_type = "2" Then
            ' CSVファイル重複スキップ行情報
            For Each item As DictionaryEntry In dicRecord
                Dim keyStr As String = CStr(item.Key)
                Dim vlaueStr As String = CStr(item.Value)
                ' Every key in this dictionary starts with "CSV|", so this test passes for each
                ' entry.
                If keyStr.StartsWith("CSV|") Then
                    Dim splitcmpAray As String() = vlaueStr.Split("|"c)
                    If splitcmpAray.Length > 1 Then
                        For Each val As String In splitcmpAray
                            ' Each row number of a repeated key is queued, the first occurrence
                            ' included.
                            procSkipArrayObjList.Add(val)
                            '■ログ
                            msgStr = "●商品情報マスタ情報：CSVファイルに同じ重複キーのデータが２件以上入力されています。登録をスキップしました。[" & val & "](" & TimeString & ")"
                            '■ログ書込
                            fs.writeLog(folderPath, msgStr)
                        Next
                    End If
                End If
            Next
        End If

        ' 行数分ループ
        For i = 0 To openCount - 1
            '■プログレスバー動作　'2011/07/23
            worker.ReportProgress(Fix((100 * (i + 1) / openCount)))

            ' 同一データチェック（CSVファイル内重複チェック）
            ' 2015/09 errCheckじゃそんなの出来ねーよ repair
            If procSkipArrayObjList.Contains(CStr(i + 1)) Then
                ' Skips queued rows before the non-check call to InputCheckForMstProduct.
                Continue For
            End If

            '■入力チェック処理（CSV読込時チェック項目）
            ' 2015/09 errCheckじゃそんなの出来ねーよ repair
            atrArray = errCheck.InputCheckForMstProduct(sqlCn, _
                                                        csvRecords(i), _
                                                        fs, _
                                                        folderPath, _
                                                        i, _
                                                        import_proc_type, _
                                                        False)

            ' An empty list means nothing to write: the row is neither executed nor counted.
            If atrArray.Count = 0 Then
                Continue For
            End If

            ' A list holding only "0" also means no write. Any other content is treated as SQL
            ' statements.
            If atrArray.Count = 1 And CStr(atrArray(0)) = "0" Then
                Continue For
            Else
                ' Each element is executed in list order. For example, a list of two statements
                ' gives two ExecSql calls but procCount rises by one, because the count is per CSV
                ' row.
                For countstr As Integer = 0 To atrArray.Count - 1
                    sqlCn.ExecSql(CStr(atrArray(countstr)))
                Next
                procCount = procCount + 1
            End If

        Next

    End Sub
#End Region

    ''' <summary>
    ''' Returns one more than the highest FILE_NO for the given BUSINESS_CD, for example a maximum
    ''' of 7 gives "8". MAX with no GROUP BY yields exactly one row, holding NULL when nothing
    ''' matches, so Rows(0) exists and the NULL case returns "1".
    ''' </summary>
    Public Function GetMaxNumImage(ByRef sqlCn As BaseQuery, ByRef businessCd As String) As String
        Dim sqlSelect As String = "SELECT MAX(FILE_NO) as MAX FROM TBL_FILE WHERE BUSINESS_CD='" & businessCd & "'"
        Dim dt As DataSet = New DataSet
        sqlCn.SelectSql(sqlSelect, dt)
        If Not dt.Tables(0).Rows(0).IsNull("MAX") Then
            Return dt.Tables(0).Rows(0).Item("MAX") + 1
        Else
            Return "1"
        End If
    End Function

    ''' <summary>
    ''' Same max-plus-one pattern over SEQUENCE_NUM in TBL_APPLIANCE for one business; no matching
    ''' rows gives "1".
    ''' </summary>
    Public Function GetMaxNumAppliance(ByRef sqlCn As BaseQuery, ByRef businessCd As String) As String
        Dim sqlSelect As String = "SELECT MAX(SEQUENCE_NUM) as MAX FROM TBL_APPLIANCE WHERE BUSINESS_CD='" & businessCd & "'"
        Dim dt As DataSet = New DataSet
        sqlCn.SelectSql(sqlSelect, dt)
        If Not dt.Tables(0).Rows(0).IsNull("MAX") Then
            Return dt.Tables(0).Rows(0).Item("MAX") + 1
        Else
            Return "1"
        End If
    End Function

    ''' <summary>
    ''' Same pattern over SEQUENCE_NUM in TBL_SUBCONTRACTOR for one business; no matching rows gives
    ''' "1".
    ''' </summary>
    Public Function GetMaxNumSubcon(ByRef sqlCn As BaseQuery, ByRef businessCd As String) As String
        Dim sqlSelect As String = "SELECT MAX(SEQUENCE_NUM) as MAX FROM TBL_SUBCONTRACTOR WHERE BUSINESS_CD='" & businessCd & "'"
        Dim dt As DataSet = New DataSet
        sqlCn.SelectSql(sqlSelect, dt)
        If Not dt.Tables(0).Rows(0).IsNull("MAX") Then
            Return dt.Tables(0).Rows(0).Item("MAX") + 1
        Else
            Return "1"
        End If
    End Function

    ''' <summary>
    ''' Returns "0" when no business matches the customer and house codes. Otherwise it returns "1"
    ''' if at least one of those businesses has an estimate with the given construction name, else
    ''' "-1". Matching codes are appended to the caller's list, which is not cleared first.
    ''' </summary>
    Public Function GetCodeBusiness(ByRef sqlCn As BaseQuery, ByRef customerCd As String, ByRef houseCd As String, ByRef constructionName As String, ByRef codes As ArrayList) As String
        ' The Integer 0 is converted to the string "0". That is what the early return gives, and
        ' the variable is then reused as the loop variable.
        Dim value As String = 0
        Dim codeBusinessArray As ArrayList
        Dim codeBusiness As String
        Dim sqlSelect As String = "SELECT BUSINESS_CD FROM TBL_BUSINESS where CUSTOMER_CD='" & customerCd & "' and HOUSE_CD='" & houseCd & "'"
        Dim dt As DataSet = New DataSet
        sqlCn.SelectSql(sqlSelect, dt)
        If dt.Tables(0).Rows.Count > 0 Then
            codeBusinessArray = New ArrayList
            For Each row As DataRow In dt.Tables(0).Rows
                codeBusinessArray.Add(row("BUSINESS_CD"))
            Next
        Else
            Return value
        End If

        ' -1 is stored as "-1" and stays so unless some business has a matching estimate.
        codeBusiness = -1

        For Each value In codeBusinessArray
            ' One query per business found. Each business with at least one matching estimate adds
            ' exactly one entry to codes.
            sqlSelect = "SELECT BUSINESS_CD FROM TBL_ESTIMATE where BUSINESS_CD='" & value & "' and CONSTRUCTION_NAME='" & constructionName & "'"
            dt = New DataSet
            sqlCn.SelectSql(sqlSelect, dt)
            If dt.Tables(0).Rows.Count > 0 Then
                ' Only the first returned row is taken. Its BUSINESS_CD is the same value used in
                ' the WHERE clause, so repeated estimates do not add repeated codes.
                codes.Add(dt.Tables(0).Rows(0)("BUSINESS_CD"))
                codeBusiness = 1
            End If
        Next

        Return codeBusiness

    End Function

    ''' <summary>
    ''' Max-plus-one over the whole TBL_BUSINESS table, with no filter; an empty table gives "1".
    ''' </summary>
    Public Function GetMaxCodeBusiness(ByRef sqlCn As BaseQuery) As String
        Dim sqlSelect As String = "SELECT MAX(BUSINESS_CD) as MAX FROM TBL_BUSINESS"
        Dim dt As DataSet = New DataSet
        sqlCn.SelectSql(sqlSelect, dt)
        If Not dt.Tables(0).Rows(0).IsNull("MAX") Then
            Return dt.Tables(0).Rows(0).Item("MAX") + 1
        Else
            Return "1"
        End If
    End Function

    ''' <summary>
    ''' Max-plus-one over SEQUENCE_NUM in all of TBL_DIAGNOSIS; an empty table gives "1".
    ''' </summary>
    Public Function GetMaxSeqNumDiagnosis(ByRef sqlCn As BaseQuery) As String
        Dim sqlSelect As String = "SELECT MAX(SEQUENCE_NUM) as MAX FROM TBL_DIAGNOSIS"
        Dim dt As DataSet = New DataSet
        sqlCn.SelectSql(sqlSelect, dt)
        If Not dt.Tables(0).Rows(0).IsNull("MAX") Then
            Return dt.Tables(0).Rows(0).Item("MAX") + 1
        Else
            Return "1"
        End If
    End Function

    ''' <summary>
    ''' Pet codes are numbered per customer: the maximum PET_CD for that CUSTOMER_CD plus one, or
    ''' "1" for a customer with no pets.
    ''' </summary>
    Public Function GetMaxCodePet(ByRef sqlCn As BaseQuery, ByRef customerCd As String) As String
        Dim sqlSelect As String = "SELECT MAX(PET_CD) as MAX FROM TBL_CUSTOMER_PET where CUSTOMER_CD='" & customerCd & "'"
        Dim dt As DataSet = New DataSet
        sqlCn.SelectSql(sqlSelect, dt)
        If Not dt.Tables(0).Rows(0).IsNull("MAX") Then
            Return dt.Tables(0).Rows(0).Item("MAX") + 1
        Else
            Return "1"
        End If
    End Function

    ''' <summary>
    ''' Max-plus-one over all of TBL_CUSTOMER; an empty table gives "1".
    ''' </summary>
    Public Function GetMaxCodeCustomer(ByRef sqlCn As BaseQuery) As String
        Dim sqlSelect As String = "SELECT MAX(CUSTOMER_CD) as MAX FROM TBL_CUSTOMER"
        Dim dt As DataSet = New DataSet
        sqlCn.SelectSql(sqlSelect, dt)
        If Not dt.Tables(0).Rows(0).IsNull("MAX") Then
            Return dt.Tables(0).Rows(0).Item("MAX") + 1
        Else
            Return "1"
        End If
    End Function

End Class
